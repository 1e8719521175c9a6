<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calendar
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
        Dim SchedulerDailyPrintStyle2 As Telerik.WinControls.UI.SchedulerDailyPrintStyle = New Telerik.WinControls.UI.SchedulerDailyPrintStyle()
        Me.RadScheduler1 = New Telerik.WinControls.UI.RadScheduler()
        Me.RadSchedulerNavigator1 = New Telerik.WinControls.UI.RadSchedulerNavigator()
        Me.uxPrintCalendar = New Telerik.WinControls.UI.RadButton()
        Me.uxUsersDropDown = New Telerik.WinControls.UI.RadDropDownList()
        CType(Me.RadScheduler1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSchedulerNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSchedulerNavigator1.SuspendLayout()
        CType(Me.uxPrintCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUsersDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadScheduler1
        '
        Me.RadScheduler1.ActiveViewType = Telerik.WinControls.UI.SchedulerViewType.Month
        Me.RadScheduler1.AllowAppointmentCreateInline = False
        Me.RadScheduler1.AllowAppointmentMove = False
        Me.RadScheduler1.AllowAppointmentResize = False
        Me.RadScheduler1.AllowCopyPaste = Telerik.WinControls.UI.CopyPasteMode.Disabled
        Me.RadScheduler1.AllowToolTips = True
        Me.RadScheduler1.AutoSizeAppointments = True
        Me.RadScheduler1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.RadScheduler1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadScheduler1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadScheduler1.Location = New System.Drawing.Point(0, 77)
        Me.RadScheduler1.Name = "RadScheduler1"
        SchedulerDailyPrintStyle2.AppointmentFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SchedulerDailyPrintStyle2.DateEndRange = New Date(2014, 11, 4, 0, 0, 0, 0)
        SchedulerDailyPrintStyle2.DateHeadingFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        SchedulerDailyPrintStyle2.DateStartRange = New Date(2014, 10, 30, 0, 0, 0, 0)
        SchedulerDailyPrintStyle2.PageHeadingFont = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.RadScheduler1.PrintStyle = SchedulerDailyPrintStyle2
        Me.RadScheduler1.ShowAllDayAppointmentStatus = True
        Me.RadScheduler1.Size = New System.Drawing.Size(1532, 691)
        Me.RadScheduler1.TabIndex = 0
        '
        'RadSchedulerNavigator1
        '
        Me.RadSchedulerNavigator1.AssociatedScheduler = Me.RadScheduler1
        Me.RadSchedulerNavigator1.Controls.Add(Me.uxPrintCalendar)
        Me.RadSchedulerNavigator1.Controls.Add(Me.uxUsersDropDown)
        Me.RadSchedulerNavigator1.DateFormat = "MM/dd/yyyy"
        Me.RadSchedulerNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadSchedulerNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.RadSchedulerNavigator1.Name = "RadSchedulerNavigator1"
        Me.RadSchedulerNavigator1.NavigationStep = 7
        Me.RadSchedulerNavigator1.NavigationStepType = Telerik.WinControls.UI.NavigationStepTypes.Days
        Me.RadSchedulerNavigator1.RootElement.StretchVertically = False
        Me.RadSchedulerNavigator1.Size = New System.Drawing.Size(1532, 77)
        Me.RadSchedulerNavigator1.TabIndex = 0
        '
        'uxPrintCalendar
        '
        Me.uxPrintCalendar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPrintCalendar.Location = New System.Drawing.Point(1068, 6)
        Me.uxPrintCalendar.Name = "uxPrintCalendar"
        Me.uxPrintCalendar.Size = New System.Drawing.Size(93, 21)
        Me.uxPrintCalendar.TabIndex = 2
        Me.uxPrintCalendar.Text = "Print"
        '
        'uxUsersDropDown
        '
        Me.uxUsersDropDown.DropDownAnimationEnabled = True
        Me.uxUsersDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUsersDropDown.Location = New System.Drawing.Point(873, 6)
        Me.uxUsersDropDown.Name = "uxUsersDropDown"
        Me.uxUsersDropDown.Size = New System.Drawing.Size(173, 20)
        Me.uxUsersDropDown.TabIndex = 1
        '
        'Calendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1532, 768)
        Me.Controls.Add(Me.RadScheduler1)
        Me.Controls.Add(Me.RadSchedulerNavigator1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Calendar"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calendar"
        CType(Me.RadScheduler1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSchedulerNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSchedulerNavigator1.ResumeLayout(False)
        Me.RadSchedulerNavigator1.PerformLayout()
        CType(Me.uxPrintCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUsersDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadScheduler1 As Telerik.WinControls.UI.RadScheduler
    Friend WithEvents RadSchedulerNavigator1 As Telerik.WinControls.UI.RadSchedulerNavigator
    Friend WithEvents uxUsersDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPrintCalendar As Telerik.WinControls.UI.RadButton
End Class
