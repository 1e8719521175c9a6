<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstoppelNTS
    Inherits Telerik.WinControls.UI.RadForm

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.uxLogo = New System.Windows.Forms.PictureBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxContactTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPhoneNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcel = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellers = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyers = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAssociationTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxManagementTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.uxRushCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxSubmitButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.SuspendLayout()
        Me.uxLogo.Location = New System.Drawing.Point(10, 10)
        Me.uxLogo.Name = "uxLogo"
        Me.uxLogo.Size = New System.Drawing.Size(250, 60)
        Me.RadLabel1.Location = New System.Drawing.Point(10, 80)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "Company:"
        Me.uxNameTextBox.Location = New System.Drawing.Point(130, 80)
        Me.uxNameTextBox.Name = "uxNameTextBox"
        Me.uxNameTextBox.Size = New System.Drawing.Size(400, 22)
        Me.RadLabel2.Location = New System.Drawing.Point(10, 108)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Text = "Contact:"
        Me.uxContactTextBox.Location = New System.Drawing.Point(130, 108)
        Me.uxContactTextBox.Name = "uxContactTextBox"
        Me.uxContactTextBox.Size = New System.Drawing.Size(400, 22)
        Me.RadLabel3.Location = New System.Drawing.Point(10, 136)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "Email:"
        Me.uxEmailTextBox.Location = New System.Drawing.Point(130, 136)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(400, 22)
        Me.RadLabel4.Location = New System.Drawing.Point(10, 164)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "Phone:"
        Me.uxPhoneNumberTextBox.Location = New System.Drawing.Point(130, 164)
        Me.uxPhoneNumberTextBox.Name = "uxPhoneNumberTextBox"
        Me.uxPhoneNumberTextBox.Size = New System.Drawing.Size(400, 22)
        Me.RadLabel5.Location = New System.Drawing.Point(10, 192)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "File Number:"
        Me.uxFileNumberTextBox.Location = New System.Drawing.Point(130, 192)
        Me.uxFileNumberTextBox.Name = "uxFileNumberTextBox"
        Me.uxFileNumberTextBox.Size = New System.Drawing.Size(400, 22)
        Me.uxFileNumberTextBox.ReadOnly = True
        Me.RadLabel6.Location = New System.Drawing.Point(10, 220)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Text = "Property:"
        Me.uxPropertyTextBox.Location = New System.Drawing.Point(130, 220)
        Me.uxPropertyTextBox.Name = "uxPropertyTextBox"
        Me.uxPropertyTextBox.Size = New System.Drawing.Size(400, 22)
        Me.uxPropertyTextBox.ReadOnly = True
        Me.RadLabel7.Location = New System.Drawing.Point(10, 248)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Text = "Parcel Id:"
        Me.uxParcel.Location = New System.Drawing.Point(130, 248)
        Me.uxParcel.Name = "uxParcel"
        Me.uxParcel.Size = New System.Drawing.Size(400, 22)
        Me.uxParcel.ReadOnly = True
        Me.RadLabel8.Location = New System.Drawing.Point(10, 276)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Text = "Sellers:"
        Me.uxSellers.Location = New System.Drawing.Point(130, 276)
        Me.uxSellers.Name = "uxSellers"
        Me.uxSellers.Size = New System.Drawing.Size(400, 22)
        Me.uxSellers.ReadOnly = True
        Me.RadLabel9.Location = New System.Drawing.Point(10, 304)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Text = "Buyers:"
        Me.uxBuyers.Location = New System.Drawing.Point(130, 304)
        Me.uxBuyers.Name = "uxBuyers"
        Me.uxBuyers.Size = New System.Drawing.Size(400, 22)
        Me.uxBuyers.ReadOnly = True
        Me.RadLabel10.Location = New System.Drawing.Point(10, 332)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Text = "Association:"
        Me.uxAssociationTextBox.Location = New System.Drawing.Point(130, 332)
        Me.uxAssociationTextBox.Name = "uxAssociationTextBox"
        Me.uxAssociationTextBox.Size = New System.Drawing.Size(400, 22)
        Me.RadLabel11.Location = New System.Drawing.Point(10, 360)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Text = "Management Co.:"
        Me.uxManagementTextBox.Location = New System.Drawing.Point(130, 360)
        Me.uxManagementTextBox.Name = "uxManagementTextBox"
        Me.uxManagementTextBox.Size = New System.Drawing.Size(400, 22)
        Me.RadLabel12.Location = New System.Drawing.Point(10, 388)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Text = "Notes:"
        Me.uxNotes.Location = New System.Drawing.Point(130, 388)
        Me.uxNotes.Name = "uxNotes"
        Me.uxNotes.Size = New System.Drawing.Size(400, 80)
        Me.uxNotes.Multiline = True
        Me.uxRushCheckBox.Location = New System.Drawing.Point(130, 474)
        Me.uxRushCheckBox.Name = "uxRushCheckBox"
        Me.uxRushCheckBox.Text = "Rush"
        Me.uxSubmitButton.Location = New System.Drawing.Point(130, 506)
        Me.uxSubmitButton.Name = "uxSubmitButton"
        Me.uxSubmitButton.Size = New System.Drawing.Size(190, 30)
        Me.uxSubmitButton.Text = "Submit Estoppel Order"
        Me.uxCancelButton.Location = New System.Drawing.Point(340, 506)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(190, 30)
        Me.uxCancelButton.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(545, 548)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.uxLogo, Me.RadLabel1, Me.uxNameTextBox, Me.RadLabel2, Me.uxContactTextBox, Me.RadLabel3, Me.uxEmailTextBox, Me.RadLabel4, Me.uxPhoneNumberTextBox, Me.RadLabel5, Me.uxFileNumberTextBox, Me.RadLabel6, Me.uxPropertyTextBox, Me.RadLabel7, Me.uxParcel, Me.RadLabel8, Me.uxSellers, Me.RadLabel9, Me.uxBuyers, Me.RadLabel10, Me.uxAssociationTextBox, Me.RadLabel11, Me.uxManagementTextBox, Me.RadLabel12, Me.uxNotes, Me.uxRushCheckBox, Me.uxSubmitButton, Me.uxCancelButton})
        Me.Name = "EstoppelNTS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Estoppel (Network Transaction Solutions)"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents uxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxContactTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmailTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPhoneNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParcel As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellers As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBuyers As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAssociationTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxManagementTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxRushCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSubmitButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
End Class
