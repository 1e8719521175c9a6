<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubCondoMaintenance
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
        Me.fraSubCondoCode = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdRefreshList = New Telerik.WinControls.UI.RadButton()
        Me.cboCode = New Telerik.WinControls.UI.RadDropDownList()
        Me.cmdAdd = New Telerik.WinControls.UI.RadButton()
        Me.cmdDelete = New Telerik.WinControls.UI.RadButton()
        Me.cboStates = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCount = New Telerik.WinControls.UI.RadLabel()
        Me.cmdClose = New Telerik.WinControls.UI.RadButton()
        Me.cmdOk = New Telerik.WinControls.UI.RadButton()
        Me.txtParcelID = New Telerik.WinControls.UI.RadTextBox()
        Me.txtPage = New Telerik.WinControls.UI.RadTextBox()
        Me.txtBook = New Telerik.WinControls.UI.RadTextBox()
        Me.txtSubCondo = New Telerik.WinControls.UI.RadTextBox()
        Me.txtCode = New Telerik.WinControls.UI.RadTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraInformation = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboCity = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboCounty = New Telerik.WinControls.UI.RadDropDownList()
        CType(Me.fraSubCondoCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSubCondoCode.SuspendLayout()
        CType(Me.cmdRefreshList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParcelID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubCondo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraInformation.SuspendLayout()
        CType(Me.cboCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraSubCondoCode
        '
        Me.fraSubCondoCode.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraSubCondoCode.Controls.Add(Me.cmdRefreshList)
        Me.fraSubCondoCode.Controls.Add(Me.cboCode)
        Me.fraSubCondoCode.Controls.Add(Me.cmdAdd)
        Me.fraSubCondoCode.Controls.Add(Me.cmdDelete)
        Me.fraSubCondoCode.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSubCondoCode.HeaderText = "Quick Name:"
        Me.fraSubCondoCode.Location = New System.Drawing.Point(3, 0)
        Me.fraSubCondoCode.Name = "fraSubCondoCode"
        Me.fraSubCondoCode.Size = New System.Drawing.Size(725, 69)
        Me.fraSubCondoCode.TabIndex = 16
        Me.fraSubCondoCode.TabStop = False
        Me.fraSubCondoCode.Text = "Quick Name:"
        Me.fraSubCondoCode.ThemeName = "Default"
        '
        'cmdRefreshList
        '
        Me.cmdRefreshList.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdRefreshList.Location = New System.Drawing.Point(599, 22)
        Me.cmdRefreshList.Name = "cmdRefreshList"
        Me.cmdRefreshList.Size = New System.Drawing.Size(84, 30)
        Me.cmdRefreshList.TabIndex = 23
        Me.cmdRefreshList.Text = "Re&fresh"
        Me.cmdRefreshList.ThemeName = "Default"
        '
        'cboCode
        '
        Me.cboCode.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboCode.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboCode.Location = New System.Drawing.Point(12, 25)
        Me.cboCode.Name = "cboCode"
        Me.cboCode.Size = New System.Drawing.Size(360, 23)
        Me.cboCode.TabIndex = 1
        Me.cboCode.Text = "RadDropDownList1"
        Me.cboCode.ThemeName = "Default"
        '
        'cmdAdd
        '
        Me.cmdAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdAdd.Location = New System.Drawing.Point(378, 22)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(84, 30)
        Me.cmdAdd.TabIndex = 13
        Me.cmdAdd.Text = "&Add"
        Me.cmdAdd.ThemeName = "Default"
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdDelete.Location = New System.Drawing.Point(468, 22)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(84, 30)
        Me.cmdDelete.TabIndex = 14
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.ThemeName = "Default"
        '
        'cboStates
        '
        Me.cboStates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboStates.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboStates.Location = New System.Drawing.Point(372, 75)
        Me.cboStates.Name = "cboStates"
        Me.cboStates.Size = New System.Drawing.Size(140, 23)
        Me.cboStates.TabIndex = 6
        Me.cboStates.ThemeName = "Default"
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtZip.Location = New System.Drawing.Point(548, 75)
        Me.txtZip.Mask = "#####-####"
        Me.txtZip.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(98, 23)
        Me.txtZip.TabIndex = 4
        Me.txtZip.TabStop = False
        Me.txtZip.Text = "_____-____"
        Me.txtZip.ThemeName = "Default"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel8.Location = New System.Drawing.Point(518, 78)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel8.TabIndex = 17
        Me.RadLabel8.Text = "ZIP:"
        Me.RadLabel8.ThemeName = "Default"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel7.Location = New System.Drawing.Point(331, 78)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel7.TabIndex = 16
        Me.RadLabel7.Text = "State:"
        Me.RadLabel7.ThemeName = "Default"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(338, 135)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel6.TabIndex = 15
        Me.RadLabel6.Text = "Page(s):"
        Me.RadLabel6.ThemeName = "Default"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(3, 161)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel5.TabIndex = 14
        Me.RadLabel5.Text = "Parcel ID:"
        Me.RadLabel5.ThemeName = "Default"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(4, 137)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(66, 21)
        Me.RadLabel4.TabIndex = 13
        Me.RadLabel4.Text = "Plat Book:"
        Me.RadLabel4.ThemeName = "Default"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel3.Location = New System.Drawing.Point(83, 109)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(100, 21)
        Me.RadLabel3.TabIndex = 12
        Me.RadLabel3.Text = "County / Parish:"
        Me.RadLabel3.ThemeName = "Default"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(8, 75)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(36, 21)
        Me.RadLabel2.TabIndex = 11
        Me.RadLabel2.Text = "City :"
        Me.RadLabel2.ThemeName = "Default"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(8, 46)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(49, 21)
        Me.RadLabel1.TabIndex = 10
        Me.RadLabel1.Text = "Name :"
        Me.RadLabel1.ThemeName = "Default"
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblCount.Location = New System.Drawing.Point(7, 212)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(57, 21)
        Me.lblCount.TabIndex = 9
        Me.lblCount.Text = "lblCount"
        Me.lblCount.ThemeName = "Default"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.Location = New System.Drawing.Point(556, 184)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.ThemeName = "Default"
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOk.Location = New System.Drawing.Point(455, 184)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 30)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.ThemeName = "Default"
        '
        'txtParcelID
        '
        Me.txtParcelID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtParcelID.Location = New System.Drawing.Point(66, 161)
        Me.txtParcelID.Name = "txtParcelID"
        Me.txtParcelID.Size = New System.Drawing.Size(271, 23)
        Me.txtParcelID.TabIndex = 10
        Me.txtParcelID.ThemeName = "Default"
        '
        'txtPage
        '
        Me.txtPage.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPage.Location = New System.Drawing.Point(391, 134)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(271, 23)
        Me.txtPage.TabIndex = 9
        Me.txtPage.ThemeName = "Default"
        '
        'txtBook
        '
        Me.txtBook.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBook.Location = New System.Drawing.Point(69, 134)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Size = New System.Drawing.Size(268, 23)
        Me.txtBook.TabIndex = 8
        Me.txtBook.ThemeName = "Default"
        '
        'txtSubCondo
        '
        Me.txtSubCondo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSubCondo.Location = New System.Drawing.Point(53, 44)
        Me.txtSubCondo.Name = "txtSubCondo"
        Me.txtSubCondo.Size = New System.Drawing.Size(663, 23)
        Me.txtSubCondo.TabIndex = 3
        Me.txtSubCondo.ThemeName = "Default"
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCode.Location = New System.Drawing.Point(53, 14)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(315, 23)
        Me.txtCode.TabIndex = 2
        Me.txtCode.ThemeName = "Default"
        '
        'fraInformation
        '
        Me.fraInformation.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraInformation.Controls.Add(Me.cboCity)
        Me.fraInformation.Controls.Add(Me.cboCounty)
        Me.fraInformation.Controls.Add(Me.cboStates)
        Me.fraInformation.Controls.Add(Me.txtZip)
        Me.fraInformation.Controls.Add(Me.RadLabel8)
        Me.fraInformation.Controls.Add(Me.RadLabel7)
        Me.fraInformation.Controls.Add(Me.RadLabel6)
        Me.fraInformation.Controls.Add(Me.RadLabel5)
        Me.fraInformation.Controls.Add(Me.RadLabel4)
        Me.fraInformation.Controls.Add(Me.RadLabel3)
        Me.fraInformation.Controls.Add(Me.RadLabel2)
        Me.fraInformation.Controls.Add(Me.RadLabel1)
        Me.fraInformation.Controls.Add(Me.lblCount)
        Me.fraInformation.Controls.Add(Me.cmdClose)
        Me.fraInformation.Controls.Add(Me.cmdOk)
        Me.fraInformation.Controls.Add(Me.txtParcelID)
        Me.fraInformation.Controls.Add(Me.txtPage)
        Me.fraInformation.Controls.Add(Me.txtBook)
        Me.fraInformation.Controls.Add(Me.txtSubCondo)
        Me.fraInformation.Controls.Add(Me.txtCode)
        Me.fraInformation.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.fraInformation.HeaderText = ""
        Me.fraInformation.Location = New System.Drawing.Point(1, 78)
        Me.fraInformation.Name = "fraInformation"
        Me.fraInformation.Size = New System.Drawing.Size(727, 235)
        Me.fraInformation.TabIndex = 15
        Me.fraInformation.TabStop = False
        Me.fraInformation.ThemeName = "Default"
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboCity.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboCity.Location = New System.Drawing.Point(53, 73)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(272, 23)
        Me.cboCity.TabIndex = 5
        Me.cboCity.ThemeName = "Default"
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboCounty.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboCounty.Location = New System.Drawing.Point(184, 108)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(140, 23)
        Me.cboCounty.TabIndex = 7
        Me.cboCounty.ThemeName = "Default"
        '
        'frmSubCondoMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 318)
        Me.Controls.Add(Me.fraSubCondoCode)
        Me.Controls.Add(Me.fraInformation)
        Me.MaximizeBox = False
        Me.Name = "frmSubCondoMaintenance"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Subdivision / Condominium Index"
        Me.ThemeName = "Default"
        CType(Me.fraSubCondoCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSubCondoCode.ResumeLayout(False)
        Me.fraSubCondoCode.PerformLayout()
        CType(Me.cmdRefreshList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParcelID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubCondo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraInformation.ResumeLayout(False)
        Me.fraInformation.PerformLayout()
        CType(Me.cboCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraSubCondoCode As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cmdRefreshList As Telerik.WinControls.UI.RadButton
    Friend WithEvents cboCode As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cmdAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdDelete As Telerik.WinControls.UI.RadButton
    Friend WithEvents cboStates As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cmdClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdOk As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtParcelID As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtPage As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtBook As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtSubCondo As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtCode As Telerik.WinControls.UI.RadTextBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fraInformation As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents DefaultTheme1 As SelnoTor.Themes.DefaultTheme
    Friend WithEvents cboCounty As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboCity As Telerik.WinControls.UI.RadDropDownList
End Class
