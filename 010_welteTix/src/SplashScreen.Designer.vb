<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SplashScreen
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        RadPictureBox1 = New Telerik.WinControls.UI.RadPictureBox()
        RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        RadPanel1 = New Telerik.WinControls.UI.RadLabelElement()
        CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        RadPanel2 = New Telerik.WinControls.UI.RadLabelElement()
        CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        RadPanel3 = New Telerik.WinControls.UI.RadLabelElement()
        CType(RadPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' RadPictureBox1
        ' 
        RadPictureBox1.Image = My.Resources.Resources._2024_CC_Launch_Screen
        RadPictureBox1.ImageLayout = Telerik.WinControls.UI.RadImageLayout.Stretch
        RadPictureBox1.Location = New Point(0, 0)
        RadPictureBox1.Name = "RadPictureBox1"
        RadPictureBox1.Size = New Size(987, 792)
        RadPictureBox1.TabIndex = 0
        ' 
        ' RadStatusStrip1
        ' 
        RadStatusStrip1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {RadPanel1, CommandBarSeparator1, RadPanel2, CommandBarSeparator2, RadPanel3})
        RadStatusStrip1.Location = New Point(0, 791)
        RadStatusStrip1.Name = "RadStatusStrip1"
        RadStatusStrip1.Size = New Size(986, 29)
        RadStatusStrip1.SizingGrip = False
        RadStatusStrip1.TabIndex = 1
        RadStatusStrip1.TabStop = False
        ' 
        ' RadPanel1
        ' 
        RadPanel1.AutoSize = False
        RadPanel1.Bounds = New Rectangle(0, 0, 250, 21)
        RadPanel1.Name = "RadPanel1"
        RadStatusStrip1.SetSpring(RadPanel1, True)
        RadPanel1.StretchHorizontally = True
        RadPanel1.Text = ""
        RadPanel1.TextWrap = True
        ' 
        ' CommandBarSeparator1
        ' 
        CommandBarSeparator1.Name = "CommandBarSeparator1"
        RadStatusStrip1.SetSpring(CommandBarSeparator1, False)
        CommandBarSeparator1.VisibleInOverflowMenu = False
        ' 
        ' RadPanel2
        ' 
        RadPanel2.Name = "RadPanel2"
        RadStatusStrip1.SetSpring(RadPanel2, True)
        RadPanel2.Text = ""
        RadPanel2.TextWrap = True
        ' 
        ' CommandBarSeparator2
        ' 
        CommandBarSeparator2.Name = "CommandBarSeparator2"
        RadStatusStrip1.SetSpring(CommandBarSeparator2, False)
        CommandBarSeparator2.VisibleInOverflowMenu = False
        ' 
        ' RadPanel3
        ' 
        RadPanel3.AutoSize = False
        RadPanel3.Bounds = New Rectangle(0, 0, 180, 21)
        RadPanel3.Name = "RadPanel3"
        RadStatusStrip1.SetSpring(RadPanel3, False)
        RadPanel3.Text = ""
        RadPanel3.TextWrap = True
        ' 
        ' SplashScreen
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        BackgroundImageLayout = ImageLayout.None
        ClientSize = New Size(986, 820)
        Controls.Add(RadStatusStrip1)
        Controls.Add(RadPictureBox1)
        FormBorderStyle = FormBorderStyle.None
        Name = "SplashScreen"
        StartPosition = FormStartPosition.CenterScreen
        Text = "SplashScreen"
        CType(RadPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents RadPictureBox1 As Telerik.WinControls.UI.RadPictureBox
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadLabelElement
End Class
