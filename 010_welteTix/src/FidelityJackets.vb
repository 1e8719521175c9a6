' A Telerik RadForm subclass that holds the controls and the shared state for choosing a title
' insurance jacket. Public fields carry credentials, database access, the master, lender and owner
' records, and endorsement, fee and policy lists for two underwriter flows: Fidelity agent form
' data and Old Republic policy data. The constructor builds the designer layout, and Dispose
' releases the component container before the base form.
Imports welteTix.ccLink
Imports welteTix.OldRepublic
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FidelityJackets
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Loan and owner dropdowns each pair with an add button for endorsements or taxes and fees.
    ''' </summary>
    Friend WithEvents uxLoanTaxesandfees As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLoanEndorsements As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLoanAddEndo As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOwnerTaxesAndFees As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOwnerAddTaxesandFees As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOwnerEndorsements As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOwnerAddEndo As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblPaymentInfo As Telerik.WinControls.UI.RadLabel

    Public args() As String
    ''' <summary>
    ''' Starts as Nothing, so it has no value until something assigns it.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public dbEngine As DbRoutines
    Public effectiveDate As String
    ''' <summary>
    ''' Starts True when the form is created.
    ''' </summary>
    Dim bLoading As Boolean = True
    Public emailAddress As String
    Public ccM As CCMASTER
    Public tiLender As TILENDER
    Public tiOwner As TIOWNER
    Public ccMasterId As Long
    Public partner As String
    Public formText As String
    Public docsInCloud As Boolean
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string members can be called on it safely
    ''' before assignment.
    ''' </summary>
    Public jacketType As String = String.Empty
    Public propertyTYpe As String
    Public agent As JacketAgent
    Public clientId As Integer
    Public userToken As String
    Public NameForDocument As String
    Public userInfo As FidelityUserInfo
    Public formFields As JacketAgentFormDropdowns
    Public completeEndorsements As List(Of Jackets.completeEndorsement)
    Public addtlLiablity As List(Of Jackets.Field)
    Public otherFees As List(Of Jackets.Otherfee)
    Public afterFormSelected As Jackets.JacketAgentJacketOptions
    Public OROwnerEffectiveDate As Date
    Public ORlenderEffectiveDate As Date
    Public ORPolicyType As String
    Public ORLoanPolicy As wsPolicyType
    Public OROwnerPolicy As wsPolicyType
    Public ORownerEndorsemetns As List(Of OldRepublic.Endorsements)
    Public ORloanEndorsemetns As List(Of OldRepublic.Endorsements)
    Public ORownerTaxesandfees As List(Of wsFeesAndTaxes)
    Public ORloanTaxesandfees As List(Of wsFeesAndTaxes)
    Dim tiEndorsements As List(Of TIENDORSEMENT)
    ''' <summary>
    ''' Created with the form, and declared WithEvents so Handles clauses can attach to its events.
    ''' </summary>
    Private WithEvents _oldRepublicLoadThread As New System.ComponentModel.BackgroundWorker
    Dim bavailableChecksUpdatig As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' Runs only on an explicit Dispose call and only when the designer created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
