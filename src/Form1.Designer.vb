<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.check_RebootPCNameChange = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_computerName = New System.Windows.Forms.Button()
        Me.input_computername = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.input_AltOU = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.check_Reboot = New System.Windows.Forms.CheckBox()
        Me.cmb_OUs = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.input_pass = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.input_Username = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.input_domain = New System.Windows.Forms.TextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btn_JoinDomain = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.input_CurrentPCName = New System.Windows.Forms.TextBox()
        Me.label_CharCount = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.check_RebootPCNameChange)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btn_computerName)
        Me.GroupBox1.Controls.Add(Me.input_computername)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 39)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(620, 84)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Change Computer Name"
        '
        'check_RebootPCNameChange
        '
        Me.check_RebootPCNameChange.AutoSize = True
        Me.check_RebootPCNameChange.Checked = True
        Me.check_RebootPCNameChange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.check_RebootPCNameChange.Location = New System.Drawing.Point(15, 48)
        Me.check_RebootPCNameChange.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.check_RebootPCNameChange.Name = "check_RebootPCNameChange"
        Me.check_RebootPCNameChange.Size = New System.Drawing.Size(220, 21)
        Me.check_RebootPCNameChange.TabIndex = 21
        Me.check_RebootPCNameChange.Text = "Reboot if Change Successful?"
        Me.check_RebootPCNameChange.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 17)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "New Computer Name:"
        '
        'btn_computerName
        '
        Me.btn_computerName.Location = New System.Drawing.Point(498, 13)
        Me.btn_computerName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_computerName.Name = "btn_computerName"
        Me.btn_computerName.Size = New System.Drawing.Size(113, 28)
        Me.btn_computerName.TabIndex = 1
        Me.btn_computerName.Text = "Change Name"
        Me.btn_computerName.UseVisualStyleBackColor = True
        '
        'input_computername
        '
        Me.input_computername.Location = New System.Drawing.Point(164, 16)
        Me.input_computername.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.input_computername.Name = "input_computername"
        Me.input_computername.Size = New System.Drawing.Size(284, 22)
        Me.input_computername.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btn_JoinDomain)
        Me.GroupBox2.Controls.Add(Me.input_AltOU)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.check_Reboot)
        Me.GroupBox2.Controls.Add(Me.cmb_OUs)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.input_pass)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.input_Username)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.input_domain)
        Me.GroupBox2.Controls.Add(Me.lblStatus)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 130)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(620, 250)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Add/Join to Domain"
        '
        'input_AltOU
        '
        Me.input_AltOU.Location = New System.Drawing.Point(99, 156)
        Me.input_AltOU.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.input_AltOU.Name = "input_AltOU"
        Me.input_AltOU.Size = New System.Drawing.Size(471, 22)
        Me.input_AltOU.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 160)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 17)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "OU to Join:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(514, 5)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 28)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Why? / About"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'check_Reboot
        '
        Me.check_Reboot.AutoSize = True
        Me.check_Reboot.Checked = True
        Me.check_Reboot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.check_Reboot.Location = New System.Drawing.Point(15, 199)
        Me.check_Reboot.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.check_Reboot.Name = "check_Reboot"
        Me.check_Reboot.Size = New System.Drawing.Size(197, 21)
        Me.check_Reboot.TabIndex = 20
        Me.check_Reboot.Text = "Reboot if Join Successful?"
        Me.check_Reboot.UseVisualStyleBackColor = True
        '
        'cmb_OUs
        '
        Me.cmb_OUs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.cmb_OUs.FormattingEnabled = True
        Me.cmb_OUs.Location = New System.Drawing.Point(99, 123)
        Me.cmb_OUs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmb_OUs.Name = "cmb_OUs"
        Me.cmb_OUs.Size = New System.Drawing.Size(471, 21)
        Me.cmb_OUs.TabIndex = 18
        Me.cmb_OUs.Text = "Select from list or enter full ldap OU below"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 123)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 17)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "OU to Join:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 95)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Password:"
        '
        'input_pass
        '
        Me.input_pass.Location = New System.Drawing.Point(99, 91)
        Me.input_pass.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.input_pass.Name = "input_pass"
        Me.input_pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.input_pass.Size = New System.Drawing.Size(276, 22)
        Me.input_pass.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 59)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 17)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Username:"
        '
        'input_Username
        '
        Me.input_Username.Location = New System.Drawing.Point(99, 55)
        Me.input_Username.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.input_Username.Name = "input_Username"
        Me.input_Username.Size = New System.Drawing.Size(276, 22)
        Me.input_Username.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Domain:"
        '
        'input_domain
        '
        Me.input_domain.Location = New System.Drawing.Point(99, 23)
        Me.input_domain.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.input_domain.Name = "input_domain"
        Me.input_domain.Size = New System.Drawing.Size(141, 22)
        Me.input_domain.TabIndex = 14
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(15, 228)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(556, 16)
        Me.lblStatus.TabIndex = 16
        '
        'btn_JoinDomain
        '
        Me.btn_JoinDomain.Location = New System.Drawing.Point(228, 193)
        Me.btn_JoinDomain.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_JoinDomain.Name = "btn_JoinDomain"
        Me.btn_JoinDomain.Size = New System.Drawing.Size(168, 31)
        Me.btn_JoinDomain.TabIndex = 21
        Me.btn_JoinDomain.Text = "Join Domain"
        Me.btn_JoinDomain.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Current System Name:"
        '
        'input_CurrentPCName
        '
        Me.input_CurrentPCName.Location = New System.Drawing.Point(153, 7)
        Me.input_CurrentPCName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.input_CurrentPCName.Name = "input_CurrentPCName"
        Me.input_CurrentPCName.ReadOnly = True
        Me.input_CurrentPCName.Size = New System.Drawing.Size(229, 22)
        Me.input_CurrentPCName.TabIndex = 17
        '
        'label_CharCount
        '
        Me.label_CharCount.Location = New System.Drawing.Point(389, 11)
        Me.label_CharCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label_CharCount.Name = "label_CharCount"
        Me.label_CharCount.Size = New System.Drawing.Size(32, 16)
        Me.label_CharCount.TabIndex = 18
        Me.label_CharCount.Text = "##"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(417, 11)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 17)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Characters"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 395)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.label_CharCount)
        Me.Controls.Add(Me.input_CurrentPCName)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form1"
        Me.Text = "Join Domain [SELLENO]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_computerName As System.Windows.Forms.Button
    Friend WithEvents input_computername As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents check_Reboot As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_OUs As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents input_pass As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents input_Username As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents input_domain As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btn_JoinDomain As System.Windows.Forms.Button
    Friend WithEvents check_RebootPCNameChange As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents input_CurrentPCName As System.Windows.Forms.TextBox
    Friend WithEvents label_CharCount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents input_AltOU As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
