<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Users
    Inherits Telerik.WinControls.UI.RadForm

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
        Me.uxUsers = New Telerik.WinControls.UI.RadListControl()
        Me.uxAddUser = New Telerik.WinControls.UI.RadButton()
        Me.uxEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxState = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDelete = New Telerik.WinControls.UI.RadButton()
        Me.uxSave = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxCompany = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUserType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPhone = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSoftware = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxTitleAgent = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.uxUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSoftware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUsers
        '
        Me.uxUsers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUsers.Location = New System.Drawing.Point(0, 3)
        Me.uxUsers.Name = "uxUsers"
        Me.uxUsers.Size = New System.Drawing.Size(226, 346)
        Me.uxUsers.TabIndex = 0
        '
        'uxAddUser
        '
        Me.uxAddUser.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAddUser.Location = New System.Drawing.Point(116, 355)
        Me.uxAddUser.Name = "uxAddUser"
        Me.uxAddUser.Size = New System.Drawing.Size(110, 24)
        Me.uxAddUser.TabIndex = 15
        Me.uxAddUser.TabStop = False
        Me.uxAddUser.Text = "Add User"
        '
        'uxEmail
        '
        Me.uxEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmail.Location = New System.Drawing.Point(308, 31)
        Me.uxEmail.Name = "uxEmail"
        Me.uxEmail.Size = New System.Drawing.Size(219, 23)
        Me.uxEmail.TabIndex = 2
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(262, 31)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel1.TabIndex = 3
        Me.RadLabel1.Text = "Email:"
        '
        'uxFirstName
        '
        Me.uxFirstName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFirstName.Location = New System.Drawing.Point(308, 60)
        Me.uxFirstName.Name = "uxFirstName"
        Me.uxFirstName.Size = New System.Drawing.Size(219, 23)
        Me.uxFirstName.TabIndex = 3
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(230, 62)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel2.TabIndex = 5
        Me.RadLabel2.Text = "First Name:"
        '
        'uxStreet
        '
        Me.uxStreet.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStreet.Location = New System.Drawing.Point(308, 118)
        Me.uxStreet.Name = "uxStreet"
        Me.uxStreet.Size = New System.Drawing.Size(219, 23)
        Me.uxStreet.TabIndex = 5
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(258, 118)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel3.TabIndex = 7
        Me.RadLabel3.Text = "Street:"
        '
        'uxCity
        '
        Me.uxCity.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCity.Location = New System.Drawing.Point(308, 147)
        Me.uxCity.Name = "uxCity"
        Me.uxCity.Size = New System.Drawing.Size(219, 23)
        Me.uxCity.TabIndex = 6
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(271, 147)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel4.TabIndex = 9
        Me.RadLabel4.Text = "City:"
        '
        'uxState
        '
        Me.uxState.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxState.Location = New System.Drawing.Point(308, 176)
        Me.uxState.Name = "uxState"
        Me.uxState.Size = New System.Drawing.Size(219, 23)
        Me.uxState.TabIndex = 7
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(263, 176)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel5.TabIndex = 11
        Me.RadLabel5.Text = "State:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(275, 205)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel6.TabIndex = 13
        Me.RadLabel6.Text = "Zip:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(256, 234)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(48, 21)
        Me.RadLabel7.TabIndex = 15
        Me.RadLabel7.Text = "Phone:"
        '
        'uxDelete
        '
        Me.uxDelete.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDelete.Location = New System.Drawing.Point(0, 355)
        Me.uxDelete.Name = "uxDelete"
        Me.uxDelete.Size = New System.Drawing.Size(110, 24)
        Me.uxDelete.TabIndex = 16
        Me.uxDelete.TabStop = False
        Me.uxDelete.Text = "Delete User"
        '
        'uxSave
        '
        Me.uxSave.Enabled = False
        Me.uxSave.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSave.Location = New System.Drawing.Point(285, 355)
        Me.uxSave.Name = "uxSave"
        Me.uxSave.Size = New System.Drawing.Size(106, 24)
        Me.uxSave.TabIndex = 14
        Me.uxSave.Text = "Save"
        '
        'uxCancel
        '
        Me.uxCancel.Enabled = False
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(397, 355)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(106, 24)
        Me.uxCancel.TabIndex = 13
        Me.uxCancel.Text = "Cancel"
        '
        'uxCompany
        '
        Me.uxCompany.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCompany.Location = New System.Drawing.Point(308, 2)
        Me.uxCompany.Name = "uxCompany"
        Me.uxCompany.ReadOnly = True
        Me.uxCompany.Size = New System.Drawing.Size(219, 23)
        Me.uxCompany.TabIndex = 1
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(236, 3)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(68, 21)
        Me.RadLabel8.TabIndex = 23
        Me.RadLabel8.Text = "Company:"
        '
        'uxUserType
        '
        Me.uxUserType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUserType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserType.Location = New System.Drawing.Point(308, 263)
        Me.uxUserType.Name = "uxUserType"
        Me.uxUserType.Size = New System.Drawing.Size(219, 23)
        Me.uxUserType.TabIndex = 10
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(265, 263)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel9.TabIndex = 26
        Me.RadLabel9.Text = "Type:"
        '
        'uxLastName
        '
        Me.uxLastName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLastName.Location = New System.Drawing.Point(308, 89)
        Me.uxLastName.Name = "uxLastName"
        Me.uxLastName.Size = New System.Drawing.Size(219, 23)
        Me.uxLastName.TabIndex = 4
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(231, 91)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(74, 21)
        Me.RadLabel10.TabIndex = 27
        Me.RadLabel10.Text = "Last Name:"
        '
        'uxPhone
        '
        Me.uxPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPhone.Location = New System.Drawing.Point(308, 234)
        Me.uxPhone.Mask = "(999) 000-0000"
        Me.uxPhone.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.uxPhone.Name = "uxPhone"
        Me.uxPhone.Size = New System.Drawing.Size(120, 23)
        Me.uxPhone.TabIndex = 9
        Me.uxPhone.TabStop = False
        Me.uxPhone.Text = "(___) ___-____"
        '
        'uxZip
        '
        Me.uxZip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxZip.Location = New System.Drawing.Point(308, 205)
        Me.uxZip.Mask = "00000-9999"
        Me.uxZip.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.uxZip.Name = "uxZip"
        Me.uxZip.Size = New System.Drawing.Size(120, 23)
        Me.uxZip.TabIndex = 8
        Me.uxZip.TabStop = False
        Me.uxZip.Text = "_____-____"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(242, 292)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel11.TabIndex = 29
        Me.RadLabel11.Text = "Software:"
        '
        'uxSoftware
        '
        Me.uxSoftware.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSoftware.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSoftware.Location = New System.Drawing.Point(308, 292)
        Me.uxSoftware.Name = "uxSoftware"
        Me.uxSoftware.Size = New System.Drawing.Size(219, 23)
        Me.uxSoftware.TabIndex = 11
        '
        'uxTitleAgent
        '
        Me.uxTitleAgent.BackColor = System.Drawing.Color.Transparent
        Me.uxTitleAgent.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleAgent.Location = New System.Drawing.Point(308, 321)
        Me.uxTitleAgent.Name = "uxTitleAgent"
        Me.uxTitleAgent.Size = New System.Drawing.Size(93, 21)
        Me.uxTitleAgent.TabIndex = 12
        Me.uxTitleAgent.Text = "Title Agent?"
        '
        'Users
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 383)
        Me.Controls.Add(Me.uxTitleAgent)
        Me.Controls.Add(Me.RadLabel11)
        Me.Controls.Add(Me.uxSoftware)
        Me.Controls.Add(Me.uxZip)
        Me.Controls.Add(Me.uxPhone)
        Me.Controls.Add(Me.uxLastName)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.uxUserType)
        Me.Controls.Add(Me.uxCompany)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxSave)
        Me.Controls.Add(Me.uxDelete)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.uxState)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.uxCity)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxStreet)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxFirstName)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxEmail)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxAddUser)
        Me.Controls.Add(Me.uxUsers)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Users"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Users"
        CType(Me.uxUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSoftware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxUsers As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxAddUser As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFirstName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStreet As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxState As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDelete As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCompany As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUserType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPhone As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSoftware As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTitleAgent As Telerik.WinControls.UI.RadCheckBox
End Class
