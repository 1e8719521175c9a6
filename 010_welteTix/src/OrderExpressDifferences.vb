' Declares the designer half of a fixed tool-window form that shows differences in a grid: an
' unbound tick column plus read-only Description, Current Value, New Value and a hidden Code
' column. Three check boxes for extra import items sit in a group box below the grid, with select,
' unselect, accept and cancel buttons underneath. The public fields take the form's inputs, and
' the private lists hold the form's working data.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports System.ComponentModel
Imports System.Web.UI.WebControls
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports TXTextControl
Imports TxTextControlHelper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OrderExpressDifferences
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created no container-owned components,
            ' hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its resources even if disposing the
            ' component list throws.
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxNotesCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxRequiredItemsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxExistingMortgagesCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxAcceptChanges = New Telerik.WinControls.UI.RadButton()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me._textControl = New TXTextControl.TextControl()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxNotesCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequiredItemsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxExistingMortgagesCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RadGroupBox1.Controls.Add(Me.uxNotesCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxRequiredItemsCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxExistingMortgagesCheckBox)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Additional Import Items"
        Me.RadGroupBox1.Location = New System.Drawing.Point(10, 255)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(753, 110)
        Me.RadGroupBox1.TabIndex = 13
        Me.RadGroupBox1.Text = "Additional Import Items"
        '
        'uxNotesCheckBox
        '
        Me.uxNotesCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxNotesCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotesCheckBox.Location = New System.Drawing.Point(12, 73)
        Me.uxNotesCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxNotesCheckBox.Name = "uxNotesCheckBox"
        Me.uxNotesCheckBox.Size = New System.Drawing.Size(57, 21)
        Me.uxNotesCheckBox.TabIndex = 9
        Me.uxNotesCheckBox.Text = "Notes"
        '
        'uxRequiredItemsCheckBox
        '
        Me.uxRequiredItemsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxRequiredItemsCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRequiredItemsCheckBox.Location = New System.Drawing.Point(12, 48)
        Me.uxRequiredItemsCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxRequiredItemsCheckBox.Name = "uxRequiredItemsCheckBox"
        Me.uxRequiredItemsCheckBox.Size = New System.Drawing.Size(112, 21)
        Me.uxRequiredItemsCheckBox.TabIndex = 8
        Me.uxRequiredItemsCheckBox.Text = "Required Items"
        '
        'uxExistingMortgagesCheckBox
        '
        Me.uxExistingMortgagesCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxExistingMortgagesCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxExistingMortgagesCheckBox.Location = New System.Drawing.Point(12, 23)
        Me.uxExistingMortgagesCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxExistingMortgagesCheckBox.Name = "uxExistingMortgagesCheckBox"
        Me.uxExistingMortgagesCheckBox.Size = New System.Drawing.Size(137, 21)
        Me.uxExistingMortgagesCheckBox.TabIndex = 6
        Me.uxExistingMortgagesCheckBox.Text = "Existing Mortgages"
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(128, 371)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 11
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(12, 371)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 10
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(653, 371)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 9
        Me.uxCancel.Text = "Cancel"
        '
        'uxAcceptChanges
        '
        Me.uxAcceptChanges.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAcceptChanges.Location = New System.Drawing.Point(537, 371)
        Me.uxAcceptChanges.Name = "uxAcceptChanges"
        Me.uxAcceptChanges.Size = New System.Drawing.Size(110, 24)
        Me.uxAcceptChanges.TabIndex = 8
        Me.uxAcceptChanges.Text = "Accept Changes"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(10, 10)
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
        Me.uxLienSearchDocumentsGridView.TabIndex = 0
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(868, 279)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(105, 83)
        Me._textControl.TabIndex = 50
        Me._textControl.UserNames = Nothing
        '
        'OrderExpressDifferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 404)
        Me.Controls.Add(Me._textControl)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAcceptChanges)
        Me.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "OrderExpressDifferences"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accept Differences (Order Express)"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxNotesCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequiredItemsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxExistingMortgagesCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    ''' <summary>
    ''' The three import check boxes are stacked 25 pixels apart, at y 23, 48 and 73, with tab
    ''' indices 6, 8 and 9.
    ''' </summary>
    Friend WithEvents uxExistingMortgagesCheckBox As Telerik.WinControls.UI.RadCheckBox
    ''' <summary>
    ''' TabStop is False on both selection buttons, so keyboard tabbing skips them.
    ''' </summary>
    Friend WithEvents uxUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptChanges As Telerik.WinControls.UI.RadButton
    ''' <summary>
    ''' The Selected check column has no FieldName, so ticks live only in the grid rows. The Code
    ''' column is hidden but still carries its bound value for each row.
    ''' </summary>
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxNotesCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxRequiredItemsCheckBox As Telerik.WinControls.UI.RadCheckBox
    ''' <summary>
    ''' Placed at x=868 while the client area is only 772 wide, so this text control sits outside
    ''' the visible form.
    ''' </summary>
    Private WithEvents _textControl As TXTextControl.TextControl

    ''' <summary>
    ''' Every public input starts as an empty string, Nothing or False, so reading one that was
    ''' never assigned gives that default instead of failing.
    ''' </summary>
    Public fileNo As String = String.Empty
    Public dataPath As String = String.Empty
    Public myResponse As TitlePlantCreate = Nothing
    Public UpdateDifferences As OrderExpressUpdateDiff = Nothing
    Public entCCMaster As welteTix.ccLink.CCMASTER = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public searcherCard As Card = Nothing
    Public searcherName As String = String.Empty
    Public userName As String = String.Empty
    Public AlreadyExists As Boolean = False

    Private differences As New List(Of DataDifferences)

    ''' <summary>
    ''' Buyers and sellers are each held in two lists, one typed BSINFO and one typed BSCORP.
    ''' </summary>
    Private buyers As New List(Of BSINFO)
    Private buyersCorp As New List(Of BSCORP)
    Private sellers As New List(Of BSINFO)
    Private sellersCorp As New List(Of BSCORP)
    ''' <summary>
    ''' Created at construction, so curProp is never Nothing until something reassigns it.
    ''' </summary>
    Private curProp As New [PROPERTY]
    Private ExistMtgs As New List(Of EXISTMTG)
    Private CritItems As New List(Of CRITITEM)
    Private Notes As New List(Of String)
    ''' <summary>
    ''' Font name, font size and tabs are kept as strings and start empty.
    ''' </summary>
    Private fontName As String = String.Empty
    Private fontSize As String = String.Empty
    Private tabs As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list of integer tab positions.
    ''' </summary>
    Private tabStops As New List(Of Integer)

End Class
