' Declares the designer-managed half of a partial user control: two Telerik command bar rows, each
' holding a search text box, a count label and separators, plus several command buttons. It also
' declares fields for data paths, a viewer, a current branch and a list of video file extensions.
' Dispose releases the designer's component container before the base control. All toolbar fields
' are WithEvents, so Handles clauses bound to them follow whatever object each field currently
' holds.
Imports welteTix
Imports dalreZa.Branches
Imports DTI.ImageMan.Winforms
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Telerik.WinControls.Data
Imports DTI.ImageMan.Enumerations
Imports MailBee.ImapMail
Imports MailBee.Security
Imports MailBee.Mime
Imports SKCLNET
Imports DS.ORG.Cryptography
Imports TXTextControl
Imports MailBee
Imports TelteNex.ServiceRequest
Imports IxmeFen.NewXmlRequest
Imports IxmeFen
Imports ccViewer.DTOs
Imports Telerik.WinControls
Imports System.Net.Mail
Imports Spire.Pdf.Widget
Imports ccViewer.Classes
Imports Microsoft.WindowsAzure.Storage
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the base control's resources are still released.
        Try
            ' Components are disposed only when disposing is True, because objects reached from
            ' the finalizer path may already be finalized and must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container also disposes every component that was added to it.
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base UserControl tell an explicit Dispose from
            ' finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these toolbar elements directly.
    ''' </summary>
    Friend WithEvents CommandBarRowElement3 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement3 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarLabel1 As Telerik.WinControls.UI.CommandBarLabel
    ''' <summary>
    ''' When a WithEvents field is reassigned, its Handles handlers detach from the old text box and
    ''' attach to the new one.
    ''' </summary>
    Friend WithEvents uxDocumentSearch As Telerik.WinControls.UI.CommandBarTextBox
    Friend WithEvents CommandBarSeparator15 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocumentCount As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxAddNotesEmail As Telerik.WinControls.UI.CommandBarButton
    ''' <summary>
    ''' Second row and strip, holding the email search box and email count label.
    ''' </summary>
    Friend WithEvents CommandBarRowElement4 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement4 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarLabel2 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxEmailSearch As Telerik.WinControls.UI.CommandBarTextBox
    Friend WithEvents CommandBarSeparator13 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxEmailCount As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxCSC As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator16 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator17 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxErnst As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator18 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNexsys As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator19 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocuSign As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator20 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDownloadDocs As Telerik.WinControls.UI.CommandBarButton

    ''' <summary>
    ''' The three private state fields stay Nothing until assigned, so code reading them must expect
    ''' that.
    ''' </summary>
    Private _dataPaths As DataPaths
    Private _imagePrint As Viewer
    Private _currentBranch As dalreZa.Branches.Branch

    ''' <summary>
    ''' A Dim at class level is Private; this list stays Nothing until a List is created and
    ''' assigned.
    ''' </summary>
    Dim videoFilesExtn As List(Of String)
End Class
