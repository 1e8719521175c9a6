' Builds a fixed tool-window dialog titled "Accept Changes" with a grid of rows holding a
' checkbox, description, current value, new value and a hidden code column. Below the grid sit a
' group box of requirements, exceptions and legal description checkboxes, then select-all,
' unselect-all, accept and cancel buttons, plus a text control. The constructor calls
' InitializeComponent, which creates and lays out these controls once. The public fields start
' empty, zero or Nothing, and nothing here assigns them.
Imports Telerik.WinControls.UI
Imports welteTix.ccLink

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WFGDifferences
    Inherits Telerik.WinControls.UI.RadForm

    Public args() As String
    Public responses As WFGData = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public docsInCloud As Boolean = False
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public theXml As String = String.Empty

    Private differences As New List(Of DataDifferences)
    Private ccFile As FullFile
    Private fontName As String = String.Empty
    Private fontSize As String = String.Empty
    Private tabs As String = String.Empty
    Private tabStops As New List(Of Integer)
    Private sellers As New List(Of BSINFO)
    Private buyers As New List(Of BSINFO)
    Private requirements As New List(Of ExceptionsRequirements)
    Private resultReq As String = String.Empty

    Private exceptions As New List(Of ExceptionsRequirements)
    Private resultExc As String = String.Empty
    Private legal As String = String.Empty

    ''' <summary>
    ''' InitializeComponent must run first, since every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose is in Finally so it still runs if disposing the components throws.
        Try
            ' components stays Nothing unless a component needing it is added, and a finalizer
            ' call with disposing False leaves managed objects alone.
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLegalCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxExceptionsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxRequirementsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxAcceptChanges = New Telerik.WinControls.UI.RadButton()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me._textControl = New TXTextControl.TextControl()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxLegalCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxExceptionsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequirementsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxLegalCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxExceptionsCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxRequirementsCheckBox)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Additional Import Items"
        Me.RadGroupBox1.Location = New System.Drawing.Point(3, 249)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(753, 73)
        Me.RadGroupBox1.TabIndex = 1
        Me.RadGroupBox1.Text = "Additional Import Items"
        '
        'uxLegalCheckBox
        '
        Me.uxLegalCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxLegalCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLegalCheckBox.Location = New System.Drawing.Point(143, 22)
        Me.uxLegalCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLegalCheckBox.Name = "uxLegalCheckBox"
        Me.uxLegalCheckBox.Size = New System.Drawing.Size(126, 21)
        Me.uxLegalCheckBox.TabIndex = 4
        Me.uxLegalCheckBox.Text = "Legal Description"
        '
        'uxExceptionsCheckBox
        '
        Me.uxExceptionsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxExceptionsCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxExceptionsCheckBox.Location = New System.Drawing.Point(17, 43)
        Me.uxExceptionsCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxExceptionsCheckBox.Name = "uxExceptionsCheckBox"
        Me.uxExceptionsCheckBox.Size = New System.Drawing.Size(85, 21)
        Me.uxExceptionsCheckBox.TabIndex = 3
        Me.uxExceptionsCheckBox.Text = "Exceptions"
        '
        'uxRequirementsCheckBox
        '
        Me.uxRequirementsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxRequirementsCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRequirementsCheckBox.Location = New System.Drawing.Point(17, 22)
        Me.uxRequirementsCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxRequirementsCheckBox.Name = "uxRequirementsCheckBox"
        Me.uxRequirementsCheckBox.Size = New System.Drawing.Size(105, 21)
        Me.uxRequirementsCheckBox.TabIndex = 2
        Me.uxRequirementsCheckBox.Text = "Requirements"
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(121, 327)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 8
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(5, 327)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 7
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(646, 327)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 6
        Me.uxCancel.Text = "Cancel"
        '
        'uxAcceptChanges
        '
        Me.uxAcceptChanges.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAcceptChanges.Location = New System.Drawing.Point(530, 327)
        Me.uxAcceptChanges.Name = "uxAcceptChanges"
        Me.uxAcceptChanges.Size = New System.Drawing.Size(110, 24)
        Me.uxAcceptChanges.TabIndex = 5
        Me.uxAcceptChanges.Text = "Accept Changes"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(3, 4)
        Me.uxLienSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 25
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Description"
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.Name = "Description"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldName = "CurrentValue"
        GridViewTextBoxColumn2.HeaderText = "Current Value"
        GridViewTextBoxColumn2.MinWidth = 100
        GridViewTextBoxColumn2.Name = "Current"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "NewValue"
        GridViewTextBoxColumn3.HeaderText = "New Value"
        GridViewTextBoxColumn3.MinWidth = 100
        GridViewTextBoxColumn3.Name = "New"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "Code"
        GridViewTextBoxColumn4.HeaderText = "Code"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Code"
        GridViewTextBoxColumn4.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(753, 241)
        Me.uxLienSearchDocumentsGridView.TabIndex = 0
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(1288, 544)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03
        Me._textControl.PageMargins.Left = 79.03
        Me._textControl.PageMargins.Right = 79.03
        Me._textControl.PageMargins.Top = 79.03
        Me._textControl.Size = New System.Drawing.Size(139, 91)
        Me._textControl.TabIndex = 51
        Me._textControl.UserNames = Nothing
        '
        'WFGDifferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 354)
        Me.Controls.Add(Me._textControl)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAcceptChanges)
        Me.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WFGDifferences"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accept Changes"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxLegalCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxExceptionsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequirementsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Tab order runs grid 0, group box 1, its checkboxes 2 to 4, Accept 5, Cancel 6; Select All
    ''' and Unselect All (7, 8) have TabStop False, so Tab skips them.
    ''' </summary>
    Friend WithEvents RadGroupBox1 As RadGroupBox
    Friend WithEvents uxExceptionsCheckBox As RadCheckBox
    Friend WithEvents uxRequirementsCheckBox As RadCheckBox
    Friend WithEvents uxUnselectAll As RadButton
    Friend WithEvents uxSelectAll As RadButton
    Friend WithEvents uxCancel As RadButton
    Friend WithEvents uxAcceptChanges As RadButton
    ''' <summary>
    ''' AutoGenerateColumns is off, so only the designer columns show, and bound items need
    ''' Description, CurrentValue, NewValue and Code properties. Code is hidden, and Selected has no
    ''' field, so its checkbox state lives only in the grid.
    ''' </summary>
    Friend WithEvents uxLienSearchDocumentsGridView As RadGridView
    ''' <summary>
    ''' Placed at 1288,544, outside the 761x354 client area, so it is not visible in the dialog.
    ''' </summary>
    Private WithEvents _textControl As TXTextControl.TextControl
    ''' <summary>
    ''' Declared last, yet inside the group box it is third in tab order (TabIndex 4), after
    ''' Requirements and Exceptions.
    ''' </summary>
    Friend WithEvents uxLegalCheckBox As RadCheckBox
End Class
