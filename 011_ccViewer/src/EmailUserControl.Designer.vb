<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EmailUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.uxAttachments = New Telerik.WinControls.UI.RadListView()
        Me.uxSubject = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxCcAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.uxBccAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.uxToAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.uxAttachmentsButton = New Telerik.WinControls.UI.RadLabel()
        Me.uxSubjectLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCcAddressButton = New Telerik.WinControls.UI.RadLabel()
        Me.uxBccAddressButton = New Telerik.WinControls.UI.RadLabel()
        Me.uxToAddressButton = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmail = New TXTextControl.TextControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.uxToAddressPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxCcAddressPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxBccAddressPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxSubjectPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxAttachmentsPanel = New Telerik.WinControls.UI.RadPanel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uxAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCcAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBccAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachmentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubjectLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCcAddressButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBccAddressButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToAddressButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.uxToAddressPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxToAddressPanel.SuspendLayout()
        CType(Me.uxCcAddressPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCcAddressPanel.SuspendLayout()
        CType(Me.uxBccAddressPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxBccAddressPanel.SuspendLayout()
        CType(Me.uxSubjectPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSubjectPanel.SuspendLayout()
        CType(Me.uxAttachmentsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAttachmentsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uxAttachments
        '
        Me.uxAttachments.AllowDrop = True
        Me.uxAttachments.AutoScroll = True
        Me.uxAttachments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxAttachments.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachments.FullRowSelect = False
        Me.uxAttachments.ItemSize = New System.Drawing.Size(16, 16)
        Me.uxAttachments.Location = New System.Drawing.Point(0, 0)
        Me.uxAttachments.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachments.MultiSelect = True
        Me.uxAttachments.Name = "uxAttachments"
        Me.uxAttachments.Padding = New System.Windows.Forms.Padding(1)
        Me.uxAttachments.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxAttachments.Size = New System.Drawing.Size(794, 25)
        Me.uxAttachments.TabIndex = 12
        Me.uxAttachments.TabStop = False
        Me.uxAttachments.Text = "RadListView1"
        Me.uxAttachments.ViewType = Telerik.WinControls.UI.ListViewType.IconsView
        '
        'uxSubject
        '
        Me.uxSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxSubject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubject.IsReadOnly = True
        Me.uxSubject.IsReadOnlyCaretVisible = True
        Me.uxSubject.Location = New System.Drawing.Point(0, 0)
        Me.uxSubject.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubject.Name = "uxSubject"
        Me.uxSubject.Size = New System.Drawing.Size(794, 23)
        Me.uxSubject.TabIndex = 8
        '
        'uxCcAddress
        '
        Me.uxCcAddress.AutoSize = True
        Me.uxCcAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCcAddress.IsReadOnly = True
        Me.uxCcAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxCcAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCcAddress.MinimumSize = New System.Drawing.Size(794, 0)
        Me.uxCcAddress.Multiline = True
        Me.uxCcAddress.Name = "uxCcAddress"
        Me.uxCcAddress.RootElement.MinSize = New System.Drawing.Size(794, 0)
        Me.uxCcAddress.Size = New System.Drawing.Size(794, 24)
        Me.uxCcAddress.TabIndex = 5
        '
        'uxBccAddress
        '
        Me.uxBccAddress.AutoSize = True
        Me.uxBccAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBccAddress.IsReadOnly = True
        Me.uxBccAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxBccAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBccAddress.MinimumSize = New System.Drawing.Size(793, 0)
        Me.uxBccAddress.Multiline = True
        Me.uxBccAddress.Name = "uxBccAddress"
        Me.uxBccAddress.RootElement.MinSize = New System.Drawing.Size(793, 0)
        Me.uxBccAddress.Size = New System.Drawing.Size(793, 24)
        Me.uxBccAddress.TabIndex = 5
        '
        'uxToAddress
        '
        Me.uxToAddress.AutoSize = True
        Me.uxToAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxToAddress.IsReadOnly = True
        Me.uxToAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxToAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxToAddress.MaxDropDownItemCount = 10
        Me.uxToAddress.MinimumSize = New System.Drawing.Size(794, 0)
        Me.uxToAddress.Multiline = True
        Me.uxToAddress.Name = "uxToAddress"
        Me.uxToAddress.RootElement.MinSize = New System.Drawing.Size(794, 0)
        Me.uxToAddress.Size = New System.Drawing.Size(794, 24)
        Me.uxToAddress.TabIndex = 2
        '
        'uxAttachmentsButton
        '
        Me.uxAttachmentsButton.AutoSize = False
        Me.uxAttachmentsButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAttachmentsButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachmentsButton.Location = New System.Drawing.Point(0, 103)
        Me.uxAttachmentsButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAttachmentsButton.Name = "uxAttachmentsButton"
        Me.uxAttachmentsButton.Size = New System.Drawing.Size(90, 21)
        Me.uxAttachmentsButton.TabIndex = 6
        Me.uxAttachmentsButton.Text = "Attachments:"
        Me.uxAttachmentsButton.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxSubjectLabel
        '
        Me.uxSubjectLabel.AutoSize = False
        Me.uxSubjectLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSubjectLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubjectLabel.Location = New System.Drawing.Point(0, 78)
        Me.uxSubjectLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSubjectLabel.Name = "uxSubjectLabel"
        Me.uxSubjectLabel.Size = New System.Drawing.Size(90, 21)
        Me.uxSubjectLabel.TabIndex = 6
        Me.uxSubjectLabel.Text = "Subject:"
        Me.uxSubjectLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxCcAddressButton
        '
        Me.uxCcAddressButton.AutoSize = False
        Me.uxCcAddressButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCcAddressButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCcAddressButton.Location = New System.Drawing.Point(0, 26)
        Me.uxCcAddressButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxCcAddressButton.Name = "uxCcAddressButton"
        Me.uxCcAddressButton.Size = New System.Drawing.Size(90, 21)
        Me.uxCcAddressButton.TabIndex = 6
        Me.uxCcAddressButton.Text = "Cc:"
        Me.uxCcAddressButton.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxBccAddressButton
        '
        Me.uxBccAddressButton.AutoSize = False
        Me.uxBccAddressButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBccAddressButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBccAddressButton.Location = New System.Drawing.Point(0, 52)
        Me.uxBccAddressButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBccAddressButton.Name = "uxBccAddressButton"
        Me.uxBccAddressButton.Size = New System.Drawing.Size(90, 21)
        Me.uxBccAddressButton.TabIndex = 6
        Me.uxBccAddressButton.Text = "Bcc:"
        Me.uxBccAddressButton.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxToAddressButton
        '
        Me.uxToAddressButton.AutoSize = False
        Me.uxToAddressButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxToAddressButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxToAddressButton.Location = New System.Drawing.Point(0, 0)
        Me.uxToAddressButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxToAddressButton.Name = "uxToAddressButton"
        Me.uxToAddressButton.Size = New System.Drawing.Size(90, 21)
        Me.uxToAddressButton.TabIndex = 6
        Me.uxToAddressButton.Text = "To:"
        Me.uxToAddressButton.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxEmail
        '
        Me.uxEmail.BorderStyle = TXTextControl.BorderStyle.None
        Me.uxEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxEmail.EditMode = TXTextControl.EditMode.ReadOnly
        Me.uxEmail.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.uxEmail.Location = New System.Drawing.Point(0, 131)
        Me.uxEmail.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.uxEmail.Name = "uxEmail"
        Me.uxEmail.Padding = New System.Windows.Forms.Padding(5)
        Me.uxEmail.PageMargins.Bottom = 50.0R
        Me.uxEmail.PageMargins.Left = 50.0R
        Me.uxEmail.PageMargins.Right = 50.0R
        Me.uxEmail.PageMargins.Top = 50.0R
        Me.uxEmail.Size = New System.Drawing.Size(886, 388)
        Me.uxEmail.TabIndex = 12
        Me.uxEmail.ViewMode = TXTextControl.ViewMode.PageView
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.uxToAddressButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.uxToAddressPanel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.uxCcAddressButton, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.uxCcAddressPanel, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.uxBccAddressButton, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.uxBccAddressPanel, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.uxSubjectLabel, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.uxSubjectPanel, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.uxAttachmentsButton, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.uxAttachmentsPanel, 1, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(886, 131)
        Me.TableLayoutPanel1.TabIndex = 48
        '
        'uxToAddressPanel
        '
        Me.uxToAddressPanel.AutoSize = True
        Me.uxToAddressPanel.Controls.Add(Me.uxToAddress)
        Me.uxToAddressPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxToAddressPanel.Location = New System.Drawing.Point(91, 1)
        Me.uxToAddressPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxToAddressPanel.Name = "uxToAddressPanel"
        Me.uxToAddressPanel.Size = New System.Drawing.Size(794, 24)
        Me.uxToAddressPanel.TabIndex = 1
        '
        'uxCcAddressPanel
        '
        Me.uxCcAddressPanel.AutoSize = True
        Me.uxCcAddressPanel.Controls.Add(Me.uxCcAddress)
        Me.uxCcAddressPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCcAddressPanel.Location = New System.Drawing.Point(91, 27)
        Me.uxCcAddressPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCcAddressPanel.Name = "uxCcAddressPanel"
        Me.uxCcAddressPanel.Size = New System.Drawing.Size(794, 24)
        Me.uxCcAddressPanel.TabIndex = 4
        '
        'uxBccAddressPanel
        '
        Me.uxBccAddressPanel.AutoSize = True
        Me.uxBccAddressPanel.Controls.Add(Me.uxBccAddress)
        Me.uxBccAddressPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBccAddressPanel.Location = New System.Drawing.Point(91, 53)
        Me.uxBccAddressPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBccAddressPanel.Name = "uxBccAddressPanel"
        Me.uxBccAddressPanel.Size = New System.Drawing.Size(794, 24)
        Me.uxBccAddressPanel.TabIndex = 4
        '
        'uxSubjectPanel
        '
        Me.uxSubjectPanel.AutoSize = True
        Me.uxSubjectPanel.Controls.Add(Me.uxSubject)
        Me.uxSubjectPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSubjectPanel.Location = New System.Drawing.Point(91, 79)
        Me.uxSubjectPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubjectPanel.Name = "uxSubjectPanel"
        Me.uxSubjectPanel.Size = New System.Drawing.Size(794, 23)
        Me.uxSubjectPanel.TabIndex = 7
        '
        'uxAttachmentsPanel
        '
        Me.uxAttachmentsPanel.AutoSize = True
        Me.uxAttachmentsPanel.Controls.Add(Me.uxAttachments)
        Me.uxAttachmentsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAttachmentsPanel.Location = New System.Drawing.Point(91, 104)
        Me.uxAttachmentsPanel.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.uxAttachmentsPanel.Name = "uxAttachmentsPanel"
        Me.uxAttachmentsPanel.Size = New System.Drawing.Size(794, 25)
        Me.uxAttachmentsPanel.TabIndex = 11
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'EmailUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.uxEmail)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "EmailUserControl"
        Me.Size = New System.Drawing.Size(886, 519)
        CType(Me.uxAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCcAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBccAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachmentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubjectLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCcAddressButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBccAddressButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToAddressButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.uxToAddressPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxToAddressPanel.ResumeLayout(False)
        Me.uxToAddressPanel.PerformLayout()
        CType(Me.uxCcAddressPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCcAddressPanel.ResumeLayout(False)
        Me.uxCcAddressPanel.PerformLayout()
        CType(Me.uxBccAddressPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxBccAddressPanel.ResumeLayout(False)
        Me.uxBccAddressPanel.PerformLayout()
        CType(Me.uxSubjectPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSubjectPanel.ResumeLayout(False)
        CType(Me.uxAttachmentsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAttachmentsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxAttachments As Telerik.WinControls.UI.RadListView
    Friend WithEvents uxSubject As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxCcAddress As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents uxBccAddress As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents uxToAddress As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents uxAttachmentsButton As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSubjectLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCcAddressButton As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBccAddressButton As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxToAddressButton As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxEmail As TXTextControl.TextControl
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents uxToAddressPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxCcAddressPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxBccAddressPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSubjectPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxAttachmentsPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents ImageList1 As ImageList
End Class
