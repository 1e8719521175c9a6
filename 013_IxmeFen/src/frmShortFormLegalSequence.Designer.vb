<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmShortFormLegalSequence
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShortFormLegalSequence))
        Me.txtOutput = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdDefaults = New Telerik.WinControls.UI.RadButton()
        Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
        Me.cmdOk = New Telerik.WinControls.UI.RadButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuCaptionUseCounty = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuCaptionUseParish = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuCaptionUseBook = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuCaptionUseOtherBook = New Telerik.WinControls.UI.RadMenuItem()
        Me.rdFromList = New Telerik.WinControls.UI.RadListView()
        Me.rdToList = New Telerik.WinControls.UI.RadListView()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRemove = New Telerik.WinControls.UI.RadButton()
        Me.btnDown = New Telerik.WinControls.UI.RadButton()
        Me.btnUp = New Telerik.WinControls.UI.RadButton()
        CType(Me.txtOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdFromList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdToList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtOutput
        '
        Me.txtOutput.AcceptsReturn = True
        Me.txtOutput.AutoSize = False
        Me.txtOutput.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutput.Location = New System.Drawing.Point(4, 195)
        Me.txtOutput.MaxLength = 0
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOutput.Size = New System.Drawing.Size(465, 89)
        Me.txtOutput.TabIndex = 56
        Me.txtOutput.TabStop = False
        Me.txtOutput.Text = "txtOutput"
        '
        'cmdDefaults
        '
        Me.cmdDefaults.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDefaults.Location = New System.Drawing.Point(4, 290)
        Me.cmdDefaults.Name = "cmdDefaults"
        Me.cmdDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefaults.Size = New System.Drawing.Size(119, 37)
        Me.cmdDefaults.TabIndex = 54
        Me.cmdDefaults.Text = "Defaults"
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(350, 290)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(119, 37)
        Me.cmdCancel.TabIndex = 57
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.Location = New System.Drawing.Point(225, 290)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(119, 37)
        Me.cmdOk.TabIndex = 55
        Me.cmdOk.Text = "&Ok"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1, Me.RadMenuItem2})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(488, 20)
        Me.MainMenu1.TabIndex = 60
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuExit})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        '
        'RadMenuItem2
        '
        Me.RadMenuItem2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuCaptionUseCounty, Me.mnuCaptionUseParish, Me.RadMenuSeparatorItem1, Me.mnuCaptionUseBook, Me.mnuCaptionUseOtherBook})
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "Captions"
        '
        'mnuCaptionUseCounty
        '
        Me.mnuCaptionUseCounty.CheckOnClick = True
        Me.mnuCaptionUseCounty.Name = "mnuCaptionUseCounty"
        Me.mnuCaptionUseCounty.Text = "Use ""County, State"""
        '
        'mnuCaptionUseParish
        '
        Me.mnuCaptionUseParish.CheckOnClick = True
        Me.mnuCaptionUseParish.Name = "mnuCaptionUseParish"
        Me.mnuCaptionUseParish.Text = "Use ""Parish, State"""
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuCaptionUseBook
        '
        Me.mnuCaptionUseBook.CheckOnClick = True
        Me.mnuCaptionUseBook.Name = "mnuCaptionUseBook"
        Me.mnuCaptionUseBook.Text = "Use ""Book"""
        '
        'mnuCaptionUseOtherBook
        '
        Me.mnuCaptionUseOtherBook.CheckOnClick = True
        Me.mnuCaptionUseOtherBook.Name = "mnuCaptionUseOtherBook"
        Me.mnuCaptionUseOtherBook.Text = "Use Other than ""Book"""
        '
        'rdFromList
        '
        Me.rdFromList.AllowEdit = False
        Me.rdFromList.AllowRemove = False
        Me.rdFromList.Location = New System.Drawing.Point(4, 26)
        Me.rdFromList.MultiSelect = True
        Me.rdFromList.Name = "rdFromList"
        Me.rdFromList.Size = New System.Drawing.Size(196, 149)
        Me.rdFromList.TabIndex = 62
        '
        'rdToList
        '
        Me.rdToList.AllowEdit = False
        Me.rdToList.AllowRemove = False
        Me.rdToList.HorizontalScrollState = Telerik.WinControls.UI.ScrollState.AlwaysHide
        Me.rdToList.Location = New System.Drawing.Point(248, 26)
        Me.rdToList.MultiSelect = True
        Me.rdToList.Name = "rdToList"
        Me.rdToList.Size = New System.Drawing.Size(196, 149)
        Me.rdToList.TabIndex = 63
        '
        'btnAdd
        '
        Me.btnAdd.ImageKey = "right-arrow.png"
        Me.btnAdd.ImageList = Me.ImageList1
        Me.btnAdd.Location = New System.Drawing.Point(207, 75)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 24)
        Me.btnAdd.TabIndex = 64
        CType(Me.btnAdd.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.btnAdd.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageKey = "right-arrow.png"
        CType(Me.btnAdd.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnAdd.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "leftArrow.png")
        Me.ImageList1.Images.SetKeyName(1, "right-arrow.png")
        Me.ImageList1.Images.SetKeyName(2, "Up-Arrow.png")
        Me.ImageList1.Images.SetKeyName(3, "down-arrow.png")
        '
        'btnRemove
        '
        Me.btnRemove.ImageKey = "leftArrow.png"
        Me.btnRemove.ImageList = Me.ImageList1
        Me.btnRemove.Location = New System.Drawing.Point(207, 103)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(32, 24)
        Me.btnRemove.TabIndex = 65
        CType(Me.btnRemove.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        CType(Me.btnRemove.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageKey = "leftArrow.png"
        CType(Me.btnRemove.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnRemove.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnDown
        '
        Me.btnDown.ImageKey = "down-arrow.png"
        Me.btnDown.ImageList = Me.ImageList1
        Me.btnDown.Location = New System.Drawing.Point(450, 110)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(32, 24)
        Me.btnDown.TabIndex = 67
        CType(Me.btnDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        CType(Me.btnDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageKey = "down-arrow.png"
        CType(Me.btnDown.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnDown.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnUp
        '
        Me.btnUp.ImageKey = "Up-Arrow.png"
        Me.btnUp.ImageList = Me.ImageList1
        Me.btnUp.Location = New System.Drawing.Point(450, 75)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(32, 24)
        Me.btnUp.TabIndex = 66
        CType(Me.btnUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        CType(Me.btnUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageKey = "Up-Arrow.png"
        CType(Me.btnUp.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnUp.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'frmShortFormLegalSequence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 336)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.rdToList)
        Me.Controls.Add(Me.rdFromList)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.txtOutput)
        Me.Controls.Add(Me.cmdDefaults)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Name = "frmShortFormLegalSequence"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Short Form Legal Description Sequence"
        CType(Me.txtOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdFromList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdToList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents txtOutput As Telerik.WinControls.UI.RadTextBox
    Public WithEvents cmdDefaults As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdOk As Telerik.WinControls.UI.RadButton
    Public WithEvents ToolTip1 As ToolTip
    Friend WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuCaptionUseCounty As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuCaptionUseParish As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents mnuCaptionUseBook As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuCaptionUseOtherBook As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents rdFromList As Telerik.WinControls.UI.RadListView
    Friend WithEvents rdToList As Telerik.WinControls.UI.RadListView
    Friend WithEvents btnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents btnRemove As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnUp As Telerik.WinControls.UI.RadButton
End Class
