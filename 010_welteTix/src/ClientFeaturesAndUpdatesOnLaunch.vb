' Carries the settings a client receives at launch: identifying strings and a client number, many
' on/off switches, two dates, message texts and counts, with no behavior of its own. Most switches
' are Boolean? and so have three states, a few are Integer or Integer?, and both counts are text.
' An instance is either built with New or filled by DataContractSerializer, and callers then read
' the properties directly. No member depends on another, and no call order is needed.
Imports System.Runtime.Serialization

''' <summary>
''' DataContractSerializer skips constructors and property initializers when it reads this type. A
''' member missing from the payload therefore arrives as Nothing, or 0 for the plain Integers,
''' instead of the defaults written here. With no Order set, members are written alphabetically, not
''' in source order. Property names are the element names, so renaming one changes the contract.
''' </summary>
<DataContract>
Public Class ClientFeaturesAndUpdatesOnLaunch
    ''' <summary>
    ''' String.Empty applies only to instances built with New. A deserialized instance whose payload
    ''' omits this member holds Nothing, and so do the other String members.
    ''' </summary>
    <DataMember>
    Public Property EmailID As String = String.Empty 'Validation
    <DataMember>
    Public Property Password As String = String.Empty 'Validation
    <DataMember>
    Public Property FileNo As String = String.Empty 'Validation
    ''' <summary>
    ''' This is a plain Integer, so after reading, a payload that omits ClientID looks the same as
    ''' one that sends 0. The nullable members below keep that difference.
    ''' </summary>
    <DataMember>
    Public Property ClientID As Integer = 0 'Validation
    ''' <summary>
    ''' Boolean? holds True, False or Nothing. A VB If treats Nothing as False, but reading .Value
    ''' on Nothing throws InvalidOperationException. Callers should test HasValue or use
    ''' GetValueOrDefault.
    ''' </summary>
    <DataMember>
    Public Property showLienSearch As Boolean? = False
    <DataMember>
    Public Property showTitleSearch As Boolean? = False
    <DataMember>
    Public Property showSurvey As Boolean? = False
    ''' <summary>
    ''' This is Integer?, not Boolean? like its neighbours, so a comparison such as showERecording =
    ''' 1 yields Nothing when the member is absent. The type itself accepts any Integer, not just 1
    ''' and 0.
    ''' </summary>
    <DataMember>
    Public Property showERecording As Integer? = 0 'changing to INT to utilize 1/0 on/off for ERecording Service
    <DataMember>
    Public Property dataSync As Boolean? = False
    <DataMember>
    Public Property docSync As Boolean? = False
    ''' <summary>
    ''' This is a plain Integer, as isCCEstimator is. An omitted value reads as 0, the same as an
    ''' explicit 0, unlike the Boolean? members around it.
    ''' </summary>
    <DataMember>
    Public Property isInformant As Integer = 0
    <DataMember>
    Public Property isInformantLite As Boolean? = False
    <DataMember>
    Public Property isDoxMover As Boolean? = False
    <DataMember>
    Public Property isCCEstimator As Integer = 0
    <DataMember>
    Public Property isCCEstWebsite As Boolean? = False
    <DataMember>
    Public Property isOrderMaker As Boolean? = False
    <DataMember>
    Public Property isClosersDocs As Boolean? = False
    <DataMember>
    Public Property isUsingNotaryLoop As Boolean? = False
    <DataMember>
    Public Property isUsingPayoffTracking As Boolean? = False
    <DataMember>
    Public Property isClientLocked As Boolean? = False
    <DataMember>
    Public Property isBombSet As Boolean? = False
    <DataMember>
    Public Property teltenexVersion As String = String.Empty
    ''' <summary>
    ''' DataMember's default EmitDefaultValue is True, so a Nothing date is still written, as an
    ''' element marked nil. The receiver then sees the member present but empty rather than missing.
    ''' The same holds for every nullable member here.
    ''' </summary>
    <DataMember>
    Public Property bombDate As DateTime? = Nothing
    <DataMember>
    Public Property licenseExpire As DateTime? = Nothing
    <DataMember>
    Public Property featureFail As Boolean? = False
    <DataMember>
    Public Property settlement As Boolean? = False
    <DataMember>
    Public Property checkWriting As Boolean? = False
    <DataMember>
    Public Property datacall As Boolean? = False
    <DataMember>
    Public Property history As Boolean? = False
    <DataMember>
    Public Property importexport As Boolean? = False
    <DataMember>
    Public Property invoicing As Boolean? = False
    <DataMember>
    Public Property UseNewDocViewer As Boolean? = False
    <DataMember>
    Public Property licenseexpirationmessage As String = String.Empty
    <DataMember>
    Public Property ignoreRegistrationSettings As Boolean? = False
    <DataMember>
    Public Property notificationMessage As String = String.Empty
    <DataMember>
    Public Property showDashboard As Boolean? = False
    <DataMember>
    Public Property autoUpdate As Boolean? = False
    ''' <summary>
    ''' This count travels as text, so consumers must parse it and may meet String.Empty, Nothing or
    ''' non-numeric text. Integer.TryParse returns False for all three.
    ''' </summary>
    <DataMember>
    Public Property setUserCount As String = String.Empty
    <DataMember>
    Public Property includeEmailsInDocViewer As Boolean? = False
    <DataMember>
    Public Property launchBrowserFromTelteNex As Boolean? = False
    <DataMember>
    Public Property storeDocAsync As Boolean? = False
    <DataMember>
    Public Property showGooglePropAddress As Boolean? = False
    <DataMember>
    Public Property showSMSNotification As Boolean? = False
    <DataMember>
    Public Property useCheckdownUpdate As Boolean? = False
    <DataMember>
    Public Property displayCheckdownUpdateRadioButtons As Boolean? = False
    <DataMember>
    Public Property hasInformantAccess As Boolean? = False
    <DataMember>
    Public Property showSpeedText As Boolean? = False
    <DataMember>
    Public Property ShowBringDownForTitleWaveOrders As Boolean? = False
    <DataMember>
    Public Property UseBringDownForWestcor As Boolean? = False
    <DataMember>
    Public Property newWayForCPLJacketLaunch As Boolean? = False
    <DataMember>
    Public Property canGetUpdates As Boolean? = False
    <DataMember>
    Public Property showOnlyPreferredPartners As Boolean? = False
    <DataMember>
    Public Property showSytatoInImportExport As Boolean? = False
    <DataMember>
    Public Property hideNewDocumentViewer As Boolean? = False
    <DataMember>
    Public Property hideOldDocumentGenerator As Boolean? = False
    <DataMember>
    Public Property showNewDocumentManagement As Boolean? = False
    <DataMember>
    Public Property showTelteNexInImportExport As Boolean? = False
    <DataMember>
    Public Property showTaxCertificate As Boolean? = False
    <DataMember>
    Public Property showHOAID As Boolean? = False
    <DataMember>
    Public Property showTitleCurative As Boolean? = False
    <DataMember>
    Public Property showFedex As Boolean? = False
    <DataMember>
    Public Property showJalsaLorRemittance As Boolean? = False
    <DataMember>
    Public Property showSafeEscrow As Boolean? = False
    <DataMember>
    Public Property showNewWestcorCPLJacket As Boolean? = False
    <DataMember>
    Public Property showPayeeAddressOnChecks As Boolean? = False
    <DataMember>
    Public Property purchaseThirdParty As Boolean? = False
    <DataMember>
    Public Property defaultDataCall As Boolean? = False
    <DataMember>
    Public Property defaultCheckboxesInClosingDisclosure As Boolean? = False
    <DataMember>
    Public Property useXerox As Boolean? = False
    <DataMember>
    Public Property sendEmailNotificationForEarnestMoney As Boolean? = False
    ''' <summary>
    ''' This is a separate member from setUserCount, with its own element name, and nothing here
    ''' copies one to the other.
    ''' </summary>
    <DataMember>
    Public Property userCount As String = String.Empty
    ''' <summary>
    ''' Serialization is opt-in for a DataContract type, so any property added after this one needs
    ''' its own DataMember attribute or it is neither written nor read.
    ''' </summary>
    <DataMember>
    Public Property displayBuyerSellerInformationSheet As Boolean? = False

End Class
