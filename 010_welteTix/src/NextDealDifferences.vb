' Lays out a dialog titled Accept Differences: a grid of read-only Description, CurrentValue and
' NewValue columns bound by field name, a hidden Code column and an unbound Selected check box
' column, above four buttons. AutoGenerateColumns is off, so only those named fields appear.
' InitializeComponent wraps all setup in BeginInit/EndInit and SuspendLayout, so the settings take
' effect together. The public fields start at zero, empty or Nothing.
Imports IxmeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class NextDealDiff
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Starts False, and nothing in this file changes it.
    ''' </summary>
    Public refreshscreen As Boolean = False
    Public ClientId As Integer = 0
    Public CcMasterId As Long = 0
    Public OrderId As String = String.Empty
    Public Response As String = String.Empty
    Public DbEngine As DbRoutines = Nothing
    Public PartnerName As String = String.Empty
    Public responseId As Long = 0

#Region "Private Variables"

    Private _docsInCloud As Boolean = False
    Private buyerSeller As New BuyersSellers
#End Region


#Region "Public Conctructors"
    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents controls are Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Private Variables"
    Dim differences As New List(Of DataDifferences)
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base class release the form even if disposing the component list
        ' throws.
        Try
            ' InitializeComponent never assigns components, so the Nothing check is needed.
            ' Managed parts are skipped when disposing is False.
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxAcceptChanges = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(6, 7)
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
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(753, 241)
        Me.uxLienSearchDocumentsGridView.TabIndex = 1
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(122, 260)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 15
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(6, 260)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 14
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(647, 260)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 13
        Me.uxCancel.Text = "Cancel"
        '
        'uxAcceptChanges
        '
        Me.uxAcceptChanges.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAcceptChanges.Location = New System.Drawing.Point(531, 260)
        Me.uxAcceptChanges.Name = "uxAcceptChanges"
        Me.uxAcceptChanges.Size = New System.Drawing.Size(110, 24)
        Me.uxAcceptChanges.TabIndex = 12
        Me.uxAcceptChanges.Text = "Accept Changes"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NextDealDiff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 296)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAcceptChanges)
        Me.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.Name = "NextDealDiff"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accept Differences"
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these buttons. Select All and Unselect All have
    ''' TabStop False, so Tab moves only among the grid, Accept Changes and Cancel.
    ''' </summary>
    Friend WithEvents uxUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptChanges As Telerik.WinControls.UI.RadButton

End Class
