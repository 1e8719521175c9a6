' Declares the members of a partial Windows Forms user control built on Telerik command bar
' controls: a run of toolbar buttons, the separators between them, the row and strip containers,
' and a private data-path holder. Every control field is declared WithEvents, so handler methods
' in other parts of this partial class can attach to their clicks through Handles clauses. No
' method appears here, so nothing in this part sets any of these fields.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports welteTix.ccLink
Imports dalreZa.ccAppSettings
Imports dalreZa.ccNetSettings
Imports Telerik.WinControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields visible across the assembly, and WithEvents means that assigning a
    ''' new control to a field unhooks the Handles-bound handlers from the old control and hooks
    ''' them to the new one. From here through uxNexsys, each button is followed by its own
    ''' separator.
    ''' </summary>
    Friend WithEvents uxLienSearchButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator18 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSurveyButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator19 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxErecordingButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator20 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDoxPassportButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator21 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOrderExpressButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator22 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNotaryLoopButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator23 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPaymentTrackingButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator24 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTitleCurativeButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator25 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxFedExButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator26 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSpeedTextButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator27 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPreDocsButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator28 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNextDealButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator29 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTaxCertificateButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator31 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxHoaButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator30 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxErnst As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator32 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNexsys As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator33 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocuSign As Telerik.WinControls.UI.CommandBarButton
    ''' <summary>
    ''' In Telerik's command bar a row element holds strip elements, and a strip holds the buttons
    ''' and separators, so these two containers sit between the command bar and the items above.
    ''' </summary>
    Friend WithEvents CommandBarRowElement4 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement4 As Telerik.WinControls.UI.CommandBarStripElement
    ''' <summary>
    ''' These two buttons are declared after the containers and have no separators paired with them.
    ''' </summary>
    Friend WithEvents uxResendEmail As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxAddNote As Telerik.WinControls.UI.CommandBarButton

#Region "Private Variables"

    ''' <summary>
    ''' This is the only field here that is not WithEvents, so no Handles clause can bind to it. As
    ''' a private field, only code inside this class can reach it.
    ''' </summary>
    Private _dataPaths As welteTix.DataPaths

#End Region

End Class
