' Declares, within the partial GarbeTix form, a private nested class that holds identifiers and
' names as strings alongside a list of endorsements, and a public enum of four envelope states.
#Region "Imports"
Imports System.Linq.Expressions
Imports welteTix.SharedFunctions
Imports welteTix.ccLink
Imports welteTix.ImageCapture
Imports IxmeFen
Imports System.Data.SqlClient
Imports welteTix.ldsDataset
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports TXTextControl
Imports System.Web.Script.Serialization
Imports System.Net.Security
Imports System.Runtime.CompilerServices
Imports CefSharp
Imports Telerik.WinControls.UI.Localization
Imports Spire.Pdf
Imports welteTix.welteTixBucketManagement
Imports Telerik.WinControls.Layouts
#End Region

Partial Public Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

#Region "Structures"

    Partial Private Class LocalParametersAsString
        ''' <summary>
        ''' Each ID is held as a String rather than a number, so an unset ID is Nothing instead of
        ''' zero.
        ''' </summary>
        Public Property AgentID As String
        Public Property StateID As String
        Public Property CountyID As String
        Public Property TransactionTypeID As String
        Public Property FileTypeID As String
        Public Property ProductCategoryID As String
        Public Property ProductTypeID As String
        Public Property BranchID As String
        Public Property ProductCategory As String
        Public Property UseCPLAddress As String
        Public Property FileType As String
        Public Property ProductType As String
        ''' <summary>
        ''' The only member not held as a String; it stays Nothing until assigned, because the
        ''' auto-property has no initializer.
        ''' </summary>
        Public Property EndorsementList As List(Of agEndorsement)
    End Class

#End Region

#Region "Enums"
    ''' <summary>
    ''' Members have explicit values 0 to 3, so Integer conversions yield these numbers, and an
    ''' unassigned EnvelopeStatus defaults to 0, which is Request.
    ''' </summary>
    Public Enum EnvelopeStatus
        Request = 0
        Success = 1
        Invalid = 2
        Failure = 3
    End Enum

#End Region

End Class
