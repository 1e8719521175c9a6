<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErnstRates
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
        Me.components = New System.ComponentModel.Container()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadTextBox5 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox4 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadTextBox7 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox6 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadCollapsiblePanel1 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadCollapsiblePanel2 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox10 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox11 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadCollapsiblePanel3 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox12 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox13 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadCollapsiblePanel4 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox8 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox9 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadCollapsiblePanel5 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox14 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox15 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadCollapsiblePanel6 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox16 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox17 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPopupContainer1 = New Telerik.WinControls.UI.RadPopupContainer()
        Me.tableQuestions = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadTextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel1.PanelContainer.SuspendLayout()
        Me.RadCollapsiblePanel1.SuspendLayout()
        CType(Me.RadCollapsiblePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel2.PanelContainer.SuspendLayout()
        Me.RadCollapsiblePanel2.SuspendLayout()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel3.PanelContainer.SuspendLayout()
        Me.RadCollapsiblePanel3.SuspendLayout()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel4.PanelContainer.SuspendLayout()
        Me.RadCollapsiblePanel4.SuspendLayout()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel5.PanelContainer.SuspendLayout()
        Me.RadCollapsiblePanel5.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel6.PanelContainer.SuspendLayout()
        Me.RadCollapsiblePanel6.SuspendLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPopupContainer1.PanelContainer.SuspendLayout()
        Me.RadPopupContainer1.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.RadTextBox5)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.RadTextBox4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadTextBox3)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.RadTextBox2)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.RadTextBox1)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadGroupBox1.HeaderText = "Property Address"
        Me.RadGroupBox1.Location = New System.Drawing.Point(261, 12)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(419, 130)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Property Address"
        '
        'RadTextBox5
        '
        Me.RadTextBox5.Location = New System.Drawing.Point(261, 81)
        Me.RadTextBox5.Name = "RadTextBox5"
        Me.RadTextBox5.Size = New System.Drawing.Size(140, 24)
        Me.RadTextBox5.TabIndex = 9
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel5.Location = New System.Drawing.Point(220, 84)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(42, 22)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "State:"
        '
        'RadTextBox4
        '
        Me.RadTextBox4.Location = New System.Drawing.Point(276, 53)
        Me.RadTextBox4.Name = "RadTextBox4"
        Me.RadTextBox4.Size = New System.Drawing.Size(125, 24)
        Me.RadTextBox4.TabIndex = 7
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel4.Location = New System.Drawing.Point(214, 56)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(55, 22)
        Me.RadLabel4.TabIndex = 6
        Me.RadLabel4.Text = "County:"
        '
        'RadTextBox3
        '
        Me.RadTextBox3.Location = New System.Drawing.Point(74, 82)
        Me.RadTextBox3.Name = "RadTextBox3"
        Me.RadTextBox3.Size = New System.Drawing.Size(140, 24)
        Me.RadTextBox3.TabIndex = 5
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(34, 81)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(34, 22)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "City:"
        '
        'RadTextBox2
        '
        Me.RadTextBox2.Location = New System.Drawing.Point(75, 53)
        Me.RadTextBox2.Name = "RadTextBox2"
        Me.RadTextBox2.Size = New System.Drawing.Size(125, 24)
        Me.RadTextBox2.TabIndex = 3
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(6, 53)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(62, 22)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "ZipCode:"
        '
        'RadTextBox1
        '
        Me.RadTextBox1.Location = New System.Drawing.Point(75, 25)
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.Size = New System.Drawing.Size(326, 24)
        Me.RadTextBox1.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(22, 25)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(47, 22)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Street:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Ernstlogo
        Me.PictureBox1.Location = New System.Drawing.Point(2, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(259, 72)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'RadTextBox7
        '
        Me.RadTextBox7.Location = New System.Drawing.Point(352, 17)
        Me.RadTextBox7.Name = "RadTextBox7"
        Me.RadTextBox7.Size = New System.Drawing.Size(134, 24)
        Me.RadTextBox7.TabIndex = 5
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel7.Location = New System.Drawing.Point(223, 17)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(126, 22)
        Me.RadLabel7.TabIndex = 4
        Me.RadLabel7.Text = "New Debt Amount:"
        '
        'RadTextBox6
        '
        Me.RadTextBox6.Location = New System.Drawing.Point(108, 16)
        Me.RadTextBox6.Name = "RadTextBox6"
        Me.RadTextBox6.Size = New System.Drawing.Size(99, 24)
        Me.RadTextBox6.TabIndex = 3
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel6.Location = New System.Drawing.Point(10, 16)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(91, 22)
        Me.RadLabel6.TabIndex = 2
        Me.RadLabel6.Text = "No. Of Pages:"
        '
        'RadCollapsiblePanel1
        '
        Me.RadCollapsiblePanel1.HeaderText = "Mortgage"
        Me.RadCollapsiblePanel1.Location = New System.Drawing.Point(12, 148)
        Me.RadCollapsiblePanel1.Name = "RadCollapsiblePanel1"
        '
        'RadCollapsiblePanel1.PanelContainer
        '
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadLabel6)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadTextBox6)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadLabel7)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadTextBox7)
        Me.RadCollapsiblePanel1.PanelContainer.Size = New System.Drawing.Size(505, 87)
        Me.RadCollapsiblePanel1.Size = New System.Drawing.Size(507, 115)
        Me.RadCollapsiblePanel1.TabIndex = 3
        '
        'RadCollapsiblePanel2
        '
        Me.RadCollapsiblePanel2.HeaderText = "Deed"
        Me.RadCollapsiblePanel2.Location = New System.Drawing.Point(537, 148)
        Me.RadCollapsiblePanel2.Name = "RadCollapsiblePanel2"
        '
        'RadCollapsiblePanel2.PanelContainer
        '
        Me.RadCollapsiblePanel2.PanelContainer.Controls.Add(Me.RadLabel13)
        Me.RadCollapsiblePanel2.PanelContainer.Controls.Add(Me.RadTextBox10)
        Me.RadCollapsiblePanel2.PanelContainer.Controls.Add(Me.RadLabel14)
        Me.RadCollapsiblePanel2.PanelContainer.Controls.Add(Me.RadTextBox11)
        Me.RadCollapsiblePanel2.PanelContainer.Size = New System.Drawing.Size(503, 87)
        Me.RadCollapsiblePanel2.Size = New System.Drawing.Size(505, 115)
        Me.RadCollapsiblePanel2.TabIndex = 4
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel13.Location = New System.Drawing.Point(10, 17)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(91, 22)
        Me.RadLabel13.TabIndex = 2
        Me.RadLabel13.Text = "No. Of Pages:"
        '
        'RadTextBox10
        '
        Me.RadTextBox10.Location = New System.Drawing.Point(108, 17)
        Me.RadTextBox10.Name = "RadTextBox10"
        Me.RadTextBox10.Size = New System.Drawing.Size(99, 24)
        Me.RadTextBox10.TabIndex = 3
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel14.Location = New System.Drawing.Point(220, 18)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(151, 22)
        Me.RadLabel14.TabIndex = 4
        Me.RadLabel14.Text = "Consideration Amount:"
        '
        'RadTextBox11
        '
        Me.RadTextBox11.Location = New System.Drawing.Point(368, 18)
        Me.RadTextBox11.Name = "RadTextBox11"
        Me.RadTextBox11.Size = New System.Drawing.Size(133, 24)
        Me.RadTextBox11.TabIndex = 5
        '
        'RadCollapsiblePanel3
        '
        Me.RadCollapsiblePanel3.HeaderText = "Assignment"
        Me.RadCollapsiblePanel3.Location = New System.Drawing.Point(13, 237)
        Me.RadCollapsiblePanel3.Name = "RadCollapsiblePanel3"
        Me.RadCollapsiblePanel3.OwnerBoundsCache = New System.Drawing.Rectangle(13, 237, 509, 99)
        '
        'RadCollapsiblePanel3.PanelContainer
        '
        Me.RadCollapsiblePanel3.PanelContainer.Controls.Add(Me.RadLabel16)
        Me.RadCollapsiblePanel3.PanelContainer.Controls.Add(Me.RadTextBox12)
        Me.RadCollapsiblePanel3.PanelContainer.Controls.Add(Me.RadLabel17)
        Me.RadCollapsiblePanel3.PanelContainer.Controls.Add(Me.RadTextBox13)
        Me.RadCollapsiblePanel3.PanelContainer.Size = New System.Drawing.Size(507, 70)
        Me.RadCollapsiblePanel3.Size = New System.Drawing.Size(509, 98)
        Me.RadCollapsiblePanel3.TabIndex = 5
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel16.Location = New System.Drawing.Point(10, 18)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(124, 22)
        Me.RadLabel16.TabIndex = 2
        Me.RadLabel16.Text = "Assignment Pages:"
        '
        'RadTextBox12
        '
        Me.RadTextBox12.Location = New System.Drawing.Point(136, 18)
        Me.RadTextBox12.Name = "RadTextBox12"
        Me.RadTextBox12.Size = New System.Drawing.Size(71, 24)
        Me.RadTextBox12.TabIndex = 3
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel17.Location = New System.Drawing.Point(219, 19)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(118, 22)
        Me.RadLabel17.TabIndex = 4
        Me.RadLabel17.Text = "# of Assignments:"
        '
        'RadTextBox13
        '
        Me.RadTextBox13.Location = New System.Drawing.Point(348, 19)
        Me.RadTextBox13.Name = "RadTextBox13"
        Me.RadTextBox13.Size = New System.Drawing.Size(134, 24)
        Me.RadTextBox13.TabIndex = 5
        '
        'RadCollapsiblePanel4
        '
        Me.RadCollapsiblePanel4.HeaderText = "Assignment"
        Me.RadCollapsiblePanel4.Location = New System.Drawing.Point(538, 237)
        Me.RadCollapsiblePanel4.Name = "RadCollapsiblePanel4"
        Me.RadCollapsiblePanel4.OwnerBoundsCache = New System.Drawing.Rectangle(538, 237, 519, 99)
        '
        'RadCollapsiblePanel4.PanelContainer
        '
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadLabel10)
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadTextBox8)
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadLabel11)
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadTextBox9)
        Me.RadCollapsiblePanel4.PanelContainer.Size = New System.Drawing.Size(517, 71)
        Me.RadCollapsiblePanel4.Size = New System.Drawing.Size(519, 99)
        Me.RadCollapsiblePanel4.TabIndex = 6
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel10.Location = New System.Drawing.Point(10, 19)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(91, 22)
        Me.RadLabel10.TabIndex = 2
        Me.RadLabel10.Text = "No. Of Pages:"
        '
        'RadTextBox8
        '
        Me.RadTextBox8.Location = New System.Drawing.Point(108, 19)
        Me.RadTextBox8.Name = "RadTextBox8"
        Me.RadTextBox8.Size = New System.Drawing.Size(99, 24)
        Me.RadTextBox8.TabIndex = 3
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel11.Location = New System.Drawing.Point(219, 20)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(126, 22)
        Me.RadLabel11.TabIndex = 4
        Me.RadLabel11.Text = "New Debt Amount:"
        '
        'RadTextBox9
        '
        Me.RadTextBox9.Location = New System.Drawing.Point(348, 20)
        Me.RadTextBox9.Name = "RadTextBox9"
        Me.RadTextBox9.Size = New System.Drawing.Size(134, 24)
        Me.RadTextBox9.TabIndex = 5
        '
        'RadCollapsiblePanel5
        '
        Me.RadCollapsiblePanel5.HeaderText = "Assignment"
        Me.RadCollapsiblePanel5.Location = New System.Drawing.Point(538, 326)
        Me.RadCollapsiblePanel5.Name = "RadCollapsiblePanel5"
        Me.RadCollapsiblePanel5.OwnerBoundsCache = New System.Drawing.Rectangle(538, 326, 519, 99)
        '
        'RadCollapsiblePanel5.PanelContainer
        '
        Me.RadCollapsiblePanel5.PanelContainer.Controls.Add(Me.RadLabel9)
        Me.RadCollapsiblePanel5.PanelContainer.Controls.Add(Me.RadTextBox14)
        Me.RadCollapsiblePanel5.PanelContainer.Controls.Add(Me.RadLabel15)
        Me.RadCollapsiblePanel5.PanelContainer.Controls.Add(Me.RadTextBox15)
        Me.RadCollapsiblePanel5.PanelContainer.Size = New System.Drawing.Size(517, 71)
        Me.RadCollapsiblePanel5.Size = New System.Drawing.Size(519, 99)
        Me.RadCollapsiblePanel5.TabIndex = 8
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel9.Location = New System.Drawing.Point(10, 19)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(91, 22)
        Me.RadLabel9.TabIndex = 2
        Me.RadLabel9.Text = "No. Of Pages:"
        '
        'RadTextBox14
        '
        Me.RadTextBox14.Location = New System.Drawing.Point(108, 19)
        Me.RadTextBox14.Name = "RadTextBox14"
        Me.RadTextBox14.Size = New System.Drawing.Size(99, 24)
        Me.RadTextBox14.TabIndex = 3
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel15.Location = New System.Drawing.Point(219, 20)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(126, 22)
        Me.RadLabel15.TabIndex = 4
        Me.RadLabel15.Text = "New Debt Amount:"
        '
        'RadTextBox15
        '
        Me.RadTextBox15.Location = New System.Drawing.Point(348, 20)
        Me.RadTextBox15.Name = "RadTextBox15"
        Me.RadTextBox15.Size = New System.Drawing.Size(134, 24)
        Me.RadTextBox15.TabIndex = 5
        '
        'RadCollapsiblePanel6
        '
        Me.RadCollapsiblePanel6.HeaderText = "Assignment"
        Me.RadCollapsiblePanel6.Location = New System.Drawing.Point(13, 326)
        Me.RadCollapsiblePanel6.Name = "RadCollapsiblePanel6"
        Me.RadCollapsiblePanel6.OwnerBoundsCache = New System.Drawing.Rectangle(13, 326, 509, 99)
        '
        'RadCollapsiblePanel6.PanelContainer
        '
        Me.RadCollapsiblePanel6.PanelContainer.Controls.Add(Me.RadLabel18)
        Me.RadCollapsiblePanel6.PanelContainer.Controls.Add(Me.RadTextBox16)
        Me.RadCollapsiblePanel6.PanelContainer.Controls.Add(Me.RadLabel19)
        Me.RadCollapsiblePanel6.PanelContainer.Controls.Add(Me.RadTextBox17)
        Me.RadCollapsiblePanel6.PanelContainer.Size = New System.Drawing.Size(507, 71)
        Me.RadCollapsiblePanel6.Size = New System.Drawing.Size(509, 99)
        Me.RadCollapsiblePanel6.TabIndex = 7
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel18.Location = New System.Drawing.Point(10, 18)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(124, 22)
        Me.RadLabel18.TabIndex = 2
        Me.RadLabel18.Text = "Assignment Pages:"
        '
        'RadTextBox16
        '
        Me.RadTextBox16.Location = New System.Drawing.Point(136, 18)
        Me.RadTextBox16.Name = "RadTextBox16"
        Me.RadTextBox16.Size = New System.Drawing.Size(71, 24)
        Me.RadTextBox16.TabIndex = 3
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel19.Location = New System.Drawing.Point(219, 19)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(118, 22)
        Me.RadLabel19.TabIndex = 4
        Me.RadLabel19.Text = "# of Assignments:"
        '
        'RadTextBox17
        '
        Me.RadTextBox17.Location = New System.Drawing.Point(348, 19)
        Me.RadTextBox17.Name = "RadTextBox17"
        Me.RadTextBox17.Size = New System.Drawing.Size(134, 24)
        Me.RadTextBox17.TabIndex = 5
        '
        'RadPopupContainer1
        '
        Me.RadPopupContainer1.Location = New System.Drawing.Point(150, 431)
        Me.RadPopupContainer1.Name = "RadPopupContainer1"
        '
        'RadPopupContainer1.PanelContainer
        '
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.tableQuestions)
        Me.RadPopupContainer1.PanelContainer.Size = New System.Drawing.Size(819, 198)
        Me.RadPopupContainer1.Size = New System.Drawing.Size(821, 200)
        Me.RadPopupContainer1.TabIndex = 6
        '
        'tableQuestions
        '
        Me.tableQuestions.AutoScroll = True
        Me.tableQuestions.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tableQuestions.ColumnCount = 2
        Me.tableQuestions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 59.95116!))
        Me.tableQuestions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.04884!))
        Me.tableQuestions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableQuestions.Location = New System.Drawing.Point(0, 0)
        Me.tableQuestions.Name = "tableQuestions"
        Me.tableQuestions.RowCount = 8
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.76624!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.23376!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableQuestions.Size = New System.Drawing.Size(819, 198)
        Me.tableQuestions.TabIndex = 0
        '
        'ErnstRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 745)
        Me.Controls.Add(Me.RadPopupContainer1)
        Me.Controls.Add(Me.RadCollapsiblePanel5)
        Me.Controls.Add(Me.RadCollapsiblePanel6)
        Me.Controls.Add(Me.RadCollapsiblePanel4)
        Me.Controls.Add(Me.RadCollapsiblePanel3)
        Me.Controls.Add(Me.RadCollapsiblePanel2)
        Me.Controls.Add(Me.RadCollapsiblePanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "ErnstRates"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "ErnstRates"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.RadTextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel1.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel1.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel1.ResumeLayout(False)
        Me.RadCollapsiblePanel2.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel2.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel2.ResumeLayout(False)
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel3.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel3.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel3.ResumeLayout(False)
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel4.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel4.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel4.ResumeLayout(False)
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel5.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel5.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel5.ResumeLayout(False)
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel6.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel6.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel6.ResumeLayout(False)
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.PanelContainer.ResumeLayout(False)
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RadTextBox5 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox4 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox3 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox7 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox6 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadCollapsiblePanel1 As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadCollapsiblePanel2 As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox10 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox11 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadCollapsiblePanel3 As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox12 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox13 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadCollapsiblePanel4 As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox8 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox9 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadCollapsiblePanel5 As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox14 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox15 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadCollapsiblePanel6 As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox16 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox17 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadPopupContainer1 As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents tableQuestions As TableLayoutPanel
End Class
