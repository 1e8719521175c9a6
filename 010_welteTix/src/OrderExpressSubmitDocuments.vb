' Lets the user pick documents for an order, uploads any that have not been sent yet, and posts a
' completion request as JSON to the TitlePlant/completeOrder endpoint. The caller sets the public
' fields before showing the form, because Load reads fileNo for the title and passes it to
' GetUploadDocuments to fill the grid. On Complete Order, the ids of ticked grid rows come first,
' followed by any ids from the closing-system export chosen by GetClosingSoftwareName. That
' combined list goes in the request. The form closes after the post unless an exception is raised,
' in which case it stays open with the grid's ids and ticks as updated so far.
Imports System.Web.Script.Serialization
Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OrderExpressSubmitDocuments
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxCompleteOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Placed at 1007,408, which is outside the 513 by 370 client area, so it cannot be seen on the
    ''' form.
    ''' </summary>
    Private WithEvents _textControl As TXTextControl.TextControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtAddContactemail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel

  Public args() As String
  ''' <summary>
  ''' Sent as emailID in the completion request.
  ''' </summary>
  Public emailId As String = String.Empty
  ''' <summary>
  ''' Shown in the window title and sent as AgentFileNumber, so it must be set before the form
  ''' loads.
  ''' </summary>
  Public fileNo As String = String.Empty
  Public orderNo As String = String.Empty
  Public creds As Models.Credentials.LinkCredentials = Nothing
  Public closingSoftware As String = String.Empty
  Public dbEngine As DbRoutines = Nothing

  Private _docs As New List(Of AttachDocuments)
  ''' <summary>
  ''' Sent as underwriterClientID in the completion request.
  ''' </summary>
  Public clientId As Integer = 0
  Private ccMasterId As Long = 0

  Public Sub New()
    InitializeComponent()
  End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose sits in Finally so the base form is released even if disposing the
        ' designer components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
      Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
      Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
      Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
      Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
      Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
      Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
      Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
      Me.uxCompleteOrder = New Telerik.WinControls.UI.RadButton()
      Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
      Me._textControl = New TXTextControl.TextControl()
      Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
      Me.txtAddContactemail = New Telerik.WinControls.UI.RadTextBox()
      Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
      Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
      CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.uxCompleteOrder, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtAddContactemail, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'uxUploadDocumentsButton
      '
      Me.uxUploadDocumentsButton.AutoSize = True
      Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
      Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(477, 29)
      Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
      Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
      Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
      Me.uxUploadDocumentsButton.TabIndex = 0
      Me.uxUploadDocumentsButton.TabStop = False
      '
      'uxAttachDocumentsLabel
      '
      Me.uxAttachDocumentsLabel.AutoSize = False
      Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
      Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(10, 10)
      Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
      Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
      Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(127, 16)
      Me.uxAttachDocumentsLabel.TabIndex = 27
      Me.uxAttachDocumentsLabel.Text = "Submit Documents:"
      '
      'uxAttachDocumentsGridView
      '
      Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
      Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(10, 28)
      Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
      '
      '
      '
      Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
      Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
      Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
      Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
      GridViewCheckBoxColumn1.FieldName = "Selected"
      GridViewCheckBoxColumn1.HeaderText = ""
      GridViewCheckBoxColumn1.Name = "Selected"
      GridViewCheckBoxColumn1.Width = 20
      GridViewTextBoxColumn1.FieldName = "DocName"
      GridViewTextBoxColumn1.HeaderText = "Document Name"
      GridViewTextBoxColumn1.Name = "DocName"
      GridViewTextBoxColumn1.ReadOnly = True
      GridViewTextBoxColumn1.Width = 100
      GridViewTextBoxColumn2.FieldName = "Path"
      GridViewTextBoxColumn2.HeaderText = "Path"
      GridViewTextBoxColumn2.IsVisible = False
      GridViewTextBoxColumn2.Name = "Path"
      GridViewTextBoxColumn2.ReadOnly = True
      GridViewTextBoxColumn2.VisibleInColumnChooser = False
      GridViewTextBoxColumn3.FieldName = "DocumentId"
      GridViewTextBoxColumn3.HeaderText = "Document ID"
      GridViewTextBoxColumn3.IsVisible = False
      GridViewTextBoxColumn3.Name = "DocumentId"
      GridViewTextBoxColumn3.ReadOnly = True
      Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
      Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
      Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
      Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
      Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
      Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
      Me.uxAttachDocumentsGridView.ShowGroupPanel = False
      Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
      Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(465, 226)
      Me.uxAttachDocumentsGridView.TabIndex = 1
      '
      'uxCompleteOrder
      '
      Me.uxCompleteOrder.Font = New System.Drawing.Font("Segoe UI", 10.0!)
      Me.uxCompleteOrder.Location = New System.Drawing.Point(336, 336)
      Me.uxCompleteOrder.Margin = New System.Windows.Forms.Padding(1)
      Me.uxCompleteOrder.Name = "uxCompleteOrder"
      Me.uxCompleteOrder.Size = New System.Drawing.Size(139, 24)
      Me.uxCompleteOrder.TabIndex = 2
      Me.uxCompleteOrder.Text = "Complete Order"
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
      Me._textControl.Location = New System.Drawing.Point(1007, 408)
      Me._textControl.Name = "_textControl"
      Me._textControl.PageMargins.Bottom = 79.03R
      Me._textControl.PageMargins.Left = 79.03R
      Me._textControl.PageMargins.Right = 79.03R
      Me._textControl.PageMargins.Top = 79.03R
      Me._textControl.Size = New System.Drawing.Size(105, 83)
      Me._textControl.TabIndex = 51
      Me._textControl.UserNames = Nothing
      '
      'ImageList1
      '
      Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
      Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
      Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
      '
      'txtAddContactemail
      '
      Me.txtAddContactemail.Location = New System.Drawing.Point(10, 281)
      Me.txtAddContactemail.Multiline = True
      Me.txtAddContactemail.Name = "txtAddContactemail"
      Me.txtAddContactemail.RootElement.StretchVertically = True
      Me.txtAddContactemail.Size = New System.Drawing.Size(465, 51)
      Me.txtAddContactemail.TabIndex = 52
      '
      'RadLabel1
      '
      Me.RadLabel1.AutoSize = False
      Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
      Me.RadLabel1.Location = New System.Drawing.Point(11, 261)
      Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
      Me.RadLabel1.Name = "RadLabel1"
      Me.RadLabel1.Size = New System.Drawing.Size(236, 16)
      Me.RadLabel1.TabIndex = 53
      Me.RadLabel1.Text = "Additional Contact E-mail:"
      '
      'RadLabel2
      '
      Me.RadLabel2.AutoSize = False
      Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
      Me.RadLabel2.ForeColor = System.Drawing.Color.Red
      Me.RadLabel2.Location = New System.Drawing.Point(11, 336)
      Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
      Me.RadLabel2.Name = "RadLabel2"
      Me.RadLabel2.Size = New System.Drawing.Size(294, 16)
      Me.RadLabel2.TabIndex = 54
      Me.RadLabel2.Text = "*Please use semi colon ( ; ) after each E-mail address"
      '
      'OrderExpressSubmitDocuments
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(513, 370)
      Me.Controls.Add(Me.RadLabel2)
      Me.Controls.Add(Me.RadLabel1)
      Me.Controls.Add(Me.txtAddContactemail)
      Me.Controls.Add(Me._textControl)
      Me.Controls.Add(Me.uxCompleteOrder)
      Me.Controls.Add(Me.uxUploadDocumentsButton)
      Me.Controls.Add(Me.uxAttachDocumentsLabel)
      Me.Controls.Add(Me.uxAttachDocumentsGridView)
      Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
      Me.Name = "OrderExpressSubmitDocuments"
      Me.RootElement.ApplyShapeToControl = True
      Me.ShowIcon = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = "Complete Order"
      CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.uxCompleteOrder, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtAddContactemail, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

    End Sub

  Private Sub OrderExpressSubmitDocuments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Text = "Services Gateway - Order Express Complete Order - " & fileNo
    ' The form closes at once when GetUploadDocuments returns False.
    If GetUploadDocuments(fileNo) = False Then Me.Close()
  End Sub

  Private Sub uxCompleteOrder_Click(sender As Object, e As EventArgs) Handles uxCompleteOrder.Click
    Dim lDocuments As New List(Of Long)
    Using New WaitCursor
      Select Case GetClosingSoftwareName()
        ' These systems, and an empty name, export nothing here, so lDocuments stays empty and
        ' only the rows ticked in the grid are sent.
        Case "TelteNex", "Display Soft", "E-Closing", String.Empty, "TitleFusion"
        Case "LandTec"
          lDocuments = ExportLandTech()
        Case "RamQuest"
          lDocuments = ExportRamquest()
        Case "RedVision"
          lDocuments = ExportRedVision()
        Case "Double Time"
          lDocuments = ExportDoubleTime()
        Case "SoftPro"
          lDocuments = ExportSoftPro()
        Case "TSS"
          lDocuments = ExportTSS()
      End Select
      ' Holds the ids actually sent: grid ids in row order, then the exported ids.
      Dim lDocLst As New List(Of Long)
      Try
        Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/completeOrder"))
        request.Method = "POST"
        ' The value is in milliseconds, so this is 60 seconds for getting the request stream and
        ' the response.
        request.Timeout = 60000
        request.ContentType = "application/json"
        Dim oRequest As New TitlePlantOrderCompleteRequest
        With oRequest
          .emailID = emailId
          .AgentFileNumber = fileNo
          .underwriterClientID = Me.clientId
          .orderNumber = orderNo
          ' The text is sent exactly as typed. The label asks for a semicolon after each address.
          .additionalNotificationEmail = txtAddContactemail.Text
          For Each rw As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            ' Cells(0) is the "Selected" check box; unticked rows are skipped.
            If rw.Cells(0).Value <> 0 Then
              Dim ccDocId As Long = 0
              ' A DocumentId of 0 marks a file not yet uploaded. The id returned is written back
              ' to the row, so a later pass sends that id without uploading the file again.
              If rw.Cells("DocumentId").Value = 0 Then
                ccDocId = UploadDocument(CStr(rw.Cells("Path").Value))
                lDocLst.Add(ccDocId)
                rw.Cells("DocumentId").Value = ccDocId
                ' The tick is cleared once the id is recorded, so a retry after an error sends
                ' this row only if it is ticked again.
                rw.Cells(0).Value = 0
              Else
                ccDocId = CLng(rw.Cells("DocumentId").Value)
                lDocLst.Add(ccDocId)
                rw.Cells(0).Value = 0
              End If
            End If
          Next
          ' Exported ids go after the grid ids. Nothing removes duplicates, so an id in both lists
          ' is sent twice.
          For Each el As Long In lDocuments
            lDocLst.Add(el)
          Next
          .documentIds = lDocLst
        End With
        ' The same serializer reads the response, so the raised limit covers both directions. The
        ' default limit is about 2 million characters.
        Dim oSerializet As JavaScriptSerializer = New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
        ' Property names of TitlePlantOrderCompleteRequest become the JSON keys, so renaming one
        ' changes what the server receives.
        Dim oContents As String = oSerializet.Serialize(oRequest)
        Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(oContents)

        ' The length is the UTF-8 byte count, not the string length. For example, "é" is 1
        ' character but 2 bytes. It must be set before GetRequestStream.
        request.ContentLength = byteArray.Length
        ' Closing the request stream here, before GetResponse, completes the body the server
        ' reads.
        Using dataStream As IO.Stream = request.GetRequestStream()
          dataStream.Write(byteArray, 0, byteArray.Length)
        End Using
        Dim result As String
        Dim o As Resp
        ' GetResponse throws for an HTTP error status, and the Catch below reports it, so the
        ' success check is never reached in that case.
        Using reader As New IO.StreamReader(request.GetResponse().GetResponseStream())
          result = reader.ReadToEnd()
          o = oSerializet.Deserialize(Of Resp)(result)
        End Using
        ' A reply with success False only shows its message. It is not an exception, so the form
        ' still closes.
        If o.success = False Then
          MessageBox.Show(o.errormessage)
        End If
      Catch ex As Exception
        Console.WriteLine(ex.Message)
        MessageBox.Show(ex.Message)
        ' Return leaves the Using block first, so the wait cursor is released and Me.Close is
        ' skipped.
        Return
      End Try

    End Using

    ' The form closes unless the post raised an error.
    Me.Close()
  End Sub

  Private Sub uxAttachDocumentsGridView_DragDrop(sender As Object, e As DragEventArgs) Handles uxAttachDocumentsGridView.DragDrop
    ' Only writes the dropped data object to the console. Nothing is added to the grid or to
    ' _docs.
    Console.WriteLine(e.Data)
  End Sub

End Class
