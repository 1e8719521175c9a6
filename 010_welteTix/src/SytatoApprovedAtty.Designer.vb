<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SytatoApprovedAtty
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
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.txtZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnClearFilter = New Telerik.WinControls.UI.RadButton()
        Me.txtFidelityCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFidelityState = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnAttySearch = New Telerik.WinControls.UI.RadButton()
        Me.txtDisplayName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxApprovedAttorney = New Telerik.WinControls.UI.RadGridView()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClearFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFidelityCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFidelityState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAttySearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisplayName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxApprovedAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxApprovedAttorney.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.btnCancel)
        Me.RadGroupBox2.Controls.Add(Me.txtZip)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox2.Controls.Add(Me.txtAddress)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox2.Controls.Add(Me.btnClearFilter)
        Me.RadGroupBox2.Controls.Add(Me.txtFidelityCity)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox2.Controls.Add(Me.uxFidelityState)
        Me.RadGroupBox2.Controls.Add(Me.btnAttySearch)
        Me.RadGroupBox2.Controls.Add(Me.txtDisplayName)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.HeaderText = "Filter Options"
        Me.RadGroupBox2.Location = New System.Drawing.Point(12, 3)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(656, 117)
        Me.RadGroupBox2.TabIndex = 3
        Me.RadGroupBox2.Text = "Filter Options"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(340, 84)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(89, 24)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(401, 51)
        Me.txtZip.Mask = "#####"
        Me.txtZip.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(125, 24)
        Me.txtZip.TabIndex = 5
        Me.txtZip.TabStop = False
        Me.txtZip.Text = "_____"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(370, 50)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel2.TabIndex = 25
        Me.RadLabel2.Text = "Zip:"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(86, 50)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(227, 24)
        Me.txtAddress.TabIndex = 4
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(12, 52)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(59, 21)
        Me.RadLabel1.TabIndex = 23
        Me.RadLabel1.Text = "Address:"
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Location = New System.Drawing.Point(245, 84)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(89, 24)
        Me.btnClearFilter.TabIndex = 8
        Me.btnClearFilter.Text = "Clear Filters"
        '
        'txtFidelityCity
        '
        Me.txtFidelityCity.Location = New System.Drawing.Point(358, 19)
        Me.txtFidelityCity.Name = "txtFidelityCity"
        Me.txtFidelityCity.Size = New System.Drawing.Size(162, 24)
        Me.txtFidelityCity.TabIndex = 2
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(317, 19)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel16.TabIndex = 20
        Me.RadLabel16.Text = "City:"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(530, 17)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel14.TabIndex = 19
        Me.RadLabel14.Text = "State:"
        '
        'uxFidelityState
        '
        Me.uxFidelityState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFidelityState.Location = New System.Drawing.Point(577, 20)
        Me.uxFidelityState.Name = "uxFidelityState"
        Me.uxFidelityState.Size = New System.Drawing.Size(64, 24)
        Me.uxFidelityState.TabIndex = 3
        '
        'btnAttySearch
        '
        Me.btnAttySearch.Location = New System.Drawing.Point(160, 84)
        Me.btnAttySearch.Name = "btnAttySearch"
        Me.btnAttySearch.Size = New System.Drawing.Size(77, 24)
        Me.btnAttySearch.TabIndex = 7
        Me.btnAttySearch.Text = "Search"
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Location = New System.Drawing.Point(108, 25)
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(186, 24)
        Me.txtDisplayName.TabIndex = 1
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(12, 25)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(94, 21)
        Me.RadLabel9.TabIndex = 0
        Me.RadLabel9.Text = "Display Name:"
        '
        'uxApprovedAttorney
        '
        Me.uxApprovedAttorney.Location = New System.Drawing.Point(5, 129)
        '
        'uxApprovedAttorney
        '
        Me.uxApprovedAttorney.MasterTemplate.AllowAddNewRow = False
        Me.uxApprovedAttorney.MasterTemplate.AllowDeleteRow = False
        Me.uxApprovedAttorney.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCommandColumn1.DefaultText = "Select"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "Select"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 69
        GridViewTextBoxColumn1.FieldName = "DisplayName"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.Name = "DisplayName"
        GridViewTextBoxColumn1.Width = 173
        GridViewTextBoxColumn2.FieldName = "AddressLine1"
        GridViewTextBoxColumn2.HeaderText = "Address"
        GridViewTextBoxColumn2.Name = "AddressLine1"
        GridViewTextBoxColumn2.Width = 114
        GridViewTextBoxColumn3.FieldName = "City"
        GridViewTextBoxColumn3.HeaderText = "City"
        GridViewTextBoxColumn3.Name = "City"
        GridViewTextBoxColumn3.Width = 111
        GridViewTextBoxColumn4.FieldName = "State"
        GridViewTextBoxColumn4.HeaderText = "State"
        GridViewTextBoxColumn4.Name = "State"
        GridViewTextBoxColumn4.Width = 59
        GridViewTextBoxColumn5.FieldName = "Zip"
        GridViewTextBoxColumn5.HeaderText = "Zip"
        GridViewTextBoxColumn5.Name = "Zip"
        GridViewTextBoxColumn5.Width = 69
        GridViewCheckBoxColumn1.FieldName = "Favorite"
        GridViewCheckBoxColumn1.HeaderText = "Favorite"
        GridViewCheckBoxColumn1.Name = "Favorite"
        GridViewCheckBoxColumn1.Width = 53
        Me.uxApprovedAttorney.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCheckBoxColumn1})
        Me.uxApprovedAttorney.MasterTemplate.EnableFiltering = True
        Me.uxApprovedAttorney.MasterTemplate.EnableGrouping = False
        Me.uxApprovedAttorney.MasterTemplate.ShowFilteringRow = False
        Me.uxApprovedAttorney.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxApprovedAttorney.Name = "uxApprovedAttorney"
        Me.uxApprovedAttorney.Size = New System.Drawing.Size(663, 333)
        Me.uxApprovedAttorney.TabIndex = 2
        '
        'SytatoApprovedAtty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 470)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.uxApprovedAttorney)
        Me.MaximizeBox = False
        Me.Name = "SytatoApprovedAtty"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SytatoApprovedAtty"
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClearFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFidelityCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFidelityState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAttySearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisplayName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxApprovedAttorney.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxApprovedAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnClearFilter As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFidelityCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFidelityState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnAttySearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtDisplayName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxApprovedAttorney As Telerik.WinControls.UI.RadGridView
    Friend WithEvents txtAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
End Class
