' Defines the layout of a fixed tool-window dialog, centred on its parent, that lists differences
' in a grid with a check column on each row. Select All and Unselect All sit beside Accept Changes
' and Cancel, and a group box holds four checkboxes for additional import items. The fields hold
' the state the dialog's logic shares, and every list and string among them starts empty rather
' than Nothing.
Imports Telerik.WinControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class WestcorDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' args, theXml, orderId, response, responses and dbEngine are Public, so code that holds the
    ''' form can set or read them directly.
    ''' </summary>
    Public args As String()
    Public theXml As String = String.Empty

    Private xmlFile As String = String.Empty
    Private differences As New List(Of DataDifferences)

    Public responses() As ccLink.tblTitlePartnerResponse
    Private ccFile As ccLink.FullFile

    Public orderId As Long = 0
    Public response As String = String.Empty

    '   These variables are for the "convert" to rtf.
    Private fontName As String = String.Empty
    Private fontSize As String = String.Empty
    Private tabs As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list, and fontName, fontSize and tabs start as empty strings, before any
    ''' conversion runs.
    ''' </summary>
    Private tabStops As New List(Of Integer)

    Public dbEngine As DbRoutines = Nothing

    Private insured As String = String.Empty
    Private requirements As String = String.Empty
    Private cExceptions As String = String.Empty
    Private oExceptions As String = String.Empty
    Private lExceptions As String = String.Empty
    Private legal As String = String.Empty

    ''' <summary>
    ''' Sellers, buyers and properties are kept in separate lists of the ccLink types, and each list
    ''' is empty when the form is built.
    ''' </summary>
    Private sellers As New List(Of ccLink.BSINFO)
    Private buyers As New List(Of ccLink.BSINFO)
    Private props As New List(Of ccLink.PROPERTY)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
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
        Dim Template1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxAcceptChanges = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me._textControl = New TXTextControl.TextControl()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxExceptionsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxRequirementsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInsuredInstrumentsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLegalCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxExceptionsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequirementsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInsuredInstrumentsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLegalCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        GridViewCheckBoxColumn1.HeaderText = ""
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
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = Template1
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(753, 241)
        Me.uxLienSearchDocumentsGridView.TabIndex = 0
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(128, 332)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 8
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(12, 332)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 7
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(653, 332)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 6
        Me.uxCancel.Text = "Cancel"
        '
        'uxAcceptChanges
        '
        Me.uxAcceptChanges.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAcceptChanges.Location = New System.Drawing.Point(537, 332)
        Me.uxAcceptChanges.Name = "uxAcceptChanges"
        Me.uxAcceptChanges.Size = New System.Drawing.Size(110, 24)
        Me.uxAcceptChanges.TabIndex = 5
        Me.uxAcceptChanges.Text = "Accept Changes"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(1015, 313)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(105, 83)
        Me._textControl.TabIndex = 50
        Me._textControl.UserNames = Nothing
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxExceptionsCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxRequirementsCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxInsuredInstrumentsCheckBox)
        Me.RadGroupBox1.Controls.Add(Me.uxLegalCheckBox)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Additional Import Items"
        Me.RadGroupBox1.Location = New System.Drawing.Point(10, 255)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(753, 71)
        Me.RadGroupBox1.TabIndex = 51
        Me.RadGroupBox1.Text = "Additional Import Items"
        '
        'uxExceptionsCheckBox
        '
        Me.uxExceptionsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxExceptionsCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxExceptionsCheckBox.Location = New System.Drawing.Point(182, 42)
        Me.uxExceptionsCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxExceptionsCheckBox.Name = "uxExceptionsCheckBox"
        Me.uxExceptionsCheckBox.Size = New System.Drawing.Size(85, 21)
        Me.uxExceptionsCheckBox.TabIndex = 4
        Me.uxExceptionsCheckBox.Text = "Exceptions"
        '
        'uxRequirementsCheckBox
        '
        Me.uxRequirementsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxRequirementsCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRequirementsCheckBox.Location = New System.Drawing.Point(182, 21)
        Me.uxRequirementsCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxRequirementsCheckBox.Name = "uxRequirementsCheckBox"
        Me.uxRequirementsCheckBox.Size = New System.Drawing.Size(105, 21)
        Me.uxRequirementsCheckBox.TabIndex = 3
        Me.uxRequirementsCheckBox.Text = "Requirements"
        '
        'uxInsuredInstrumentsCheckBox
        '
        Me.uxInsuredInstrumentsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxInsuredInstrumentsCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInsuredInstrumentsCheckBox.Location = New System.Drawing.Point(17, 42)
        Me.uxInsuredInstrumentsCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxInsuredInstrumentsCheckBox.Name = "uxInsuredInstrumentsCheckBox"
        Me.uxInsuredInstrumentsCheckBox.Size = New System.Drawing.Size(141, 21)
        Me.uxInsuredInstrumentsCheckBox.TabIndex = 2
        Me.uxInsuredInstrumentsCheckBox.Text = "Insured Instruments"
        '
        'uxLegalCheckBox
        '
        Me.uxLegalCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxLegalCheckBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLegalCheckBox.Location = New System.Drawing.Point(17, 21)
        Me.uxLegalCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLegalCheckBox.Name = "uxLegalCheckBox"
        Me.uxLegalCheckBox.Size = New System.Drawing.Size(126, 21)
        Me.uxLegalCheckBox.TabIndex = 1
        Me.uxLegalCheckBox.Text = "Legal Description"
        '
        'WestcorDifferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 364)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me._textControl)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAcceptChanges)
        Me.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WestcorDifferences"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accept Differences (Westcor)"
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxExceptionsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequirementsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInsuredInstrumentsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLegalCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Columns bind by FieldName to Description, CurrentValue, NewValue and a hidden Code, and
    ''' AutoGenerateColumns is off, so any bound item must expose those exact member names or the
    ''' cells stay empty.
    ''' </summary>
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    ''' <summary>
    ''' Select All and Unselect All have TabStop off, so keyboard tabbing skips them, and Accept
    ''' Changes (5) and Cancel (6) follow the grid (0).
    ''' </summary>
    Friend WithEvents uxUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptChanges As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Sits at x 1015, past the 771-pixel client width, so it never shows on screen yet remains a
    ''' live control on the form.
    ''' </summary>
    Private WithEvents _textControl As TXTextControl.TextControl
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    ''' <summary>
    ''' Inside the group box, tab order runs Legal Description, Insured Instruments, Requirements,
    ''' then Exceptions, by TabIndex 1 to 4.
    ''' </summary>
    Friend WithEvents uxExceptionsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxRequirementsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxInsuredInstrumentsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLegalCheckBox As Telerik.WinControls.UI.RadCheckBox
End Class
