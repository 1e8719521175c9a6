' Holds the state of the file being worked on as one process-wide object. The private constructor
' and the shared Instance property mean every form and helper reads and writes the same FileInfo.
' Most members are plain get/set pairs over private fields, so a value set in one place is seen
' everywhere until it is replaced. The constructor fills only some members; the other lists and
' records stay Nothing until a caller assigns them. FileNotes reads CurrentFileNo through
' Instance, and HelperFunctions reads CurrentFileNo and tblclient, so those must be set before
' either runs.
Imports tblClient = welteTix.ccLink.tblClient
Imports CARD = CALMENO.DAL.EDMX.CARD
Imports TILENDER = CALMENO.DAL.EDMX.TILENDER
Imports TIOWNER = CALMENO.DAL.EDMX.TIOWNER
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

''' <summary>
''' Getters return the stored reference itself, so a caller that adds to Properties or BSINFO
''' changes the list that every other reader sees.
''' </summary>
Public Class FileInfo
    Private _dataLink As welteTix.ccData
    Private _ClientNo As String
    Private _IsCloudClient As Boolean
    Private _currentFileNo As String

    Private _ccMaster As CCMasterExt
    Private _Properties As List(Of [PROPERTY])
    Private _BsInfo As List(Of BSINFO)
    Private _BSCORP As List(Of BSCORP)
    Private _CARDS As List(Of CARD)
    Private _CRITITEMS As List(Of CRITITEM)
    Private _DEEDS As DEED
    Private _entTILenders As TILENDER
    Private _entTIOwners As TIOWNER
    Private _entDisclosure As DISCLOSURE
    Private _setlChrgs As List(Of SetlChrgs)
    Private _entUWCode As CALMENO.DAL.EDMX.Models.UWCodes
    Private _response As CALMENO.COM.Model.PostCloseResponse
    Private _premCalc As PremCalcRates
    Private _premCalcData As CALMENO.DAL.EDMX.Models.PremCalculatorData
    Private _remitCalc As RemittanceCalc
    Private _entCards As CARD
    Private _UWRemittanceRates As UWRemittance
    Private _tblclient As tblClient
    Private _CurrentUser As String

    Private _iWindowState As System.Windows.Forms.FormWindowState

    ''' <summary>
    ''' Because this is private, Instance is the only way to get a FileInfo. It pre-creates
    ''' ccMaster, Properties, BSINFO, UWRemittanceRates, premCalcData and premCalc so they can be
    ''' read at once. BSCORP, CARDS, CRITITEMS, setlChrgs, remitCalc and the single-record members
    ''' start as Nothing.
    ''' </summary>
    Private Sub New()
        ccMaster = New CCMasterExt()
        Properties = New List(Of [PROPERTY])()
        BSINFO = New List(Of BSINFO)()
        UWRemittanceRates = New UWRemittance()
        premCalcData = New CALMENO.DAL.EDMX.Models.PremCalculatorData()
        premCalc = New PremCalcRates()
    End Sub

    ''' <summary>
    ''' Read-only and shared; FormBase.FileInfoInstance returns this same object to each form.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As FileInfo
        Get
            ' A Static local is initialized only on the first call, so every later read returns
            ' the same object for the life of the process.
            Static singleInstance As FileInfo = New FileInfo()
            Return singleInstance
        End Get
    End Property
    ''' <summary>
    ''' Created lazily: the first read builds a new welteTix.ccData, and later reads reuse it.
    ''' </summary>
    Public Property DataLink As welteTix.ccData
        Get
            If _dataLink Is Nothing Then
                _dataLink = New welteTix.ccData
            End If

            Return _dataLink

        End Get
        Set(ByVal value As welteTix.ccData)
            ' Setting Nothing is allowed; the next read then creates a fresh ccData instead of
            ' returning Nothing.
            _dataLink = value
        End Set
    End Property
    ''' <summary>
    ''' ClientNo and IsCloudClient are plain stored values with no checks, and stay Nothing and
    ''' False until they are set.
    ''' </summary>
    Public Property ClientNo As String
        Get
            Return _ClientNo
        End Get
        Set(ByVal value As String)
            _ClientNo = value
        End Set
    End Property

    Public Property IsCloudClient As Boolean
        Get
            Return _IsCloudClient
        End Get
        Set(ByVal value As Boolean)
            _IsCloudClient = value
        End Set
    End Property

    ''' <summary>
    ''' This is the key of the open file. FileNotes.LoadFileNotesList and
    ''' HelperFunctions.UploadDocumentToCloud read it through Instance, and the upload uses it to
    ''' name its archive folder.
    ''' </summary>
    Public Property CurrentFileNo As String
        Get
            Return _currentFileNo
        End Get
        Set(ByVal value As String)
            _currentFileNo = value
        End Set
    End Property

    Public Property ccMaster As CCMasterExt
        Get
            Return _ccMaster
        End Get
        Set(ByVal value As CCMasterExt)
            _ccMaster = value
        End Set
    End Property


    Public Property Properties As System.Collections.Generic.List(Of [PROPERTY])
        Get
            Return _Properties
        End Get
        Set(value As System.Collections.Generic.List(Of [PROPERTY]))
            _Properties = value
        End Set
    End Property

    Public Property BSINFO As List(Of BSINFO)
        Get
            Return _BsInfo
        End Get
        Set(ByVal value As List(Of BSINFO))
            _BsInfo = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor does not create this list; it, CARDS, CRITITEMS and setlChrgs are Nothing
    ''' until assigned.
    ''' </summary>
    Public Property BSCORP As List(Of BSCORP)
        Get
            Return _BSCORP
        End Get
        Set(ByVal value As List(Of BSCORP))
            _BSCORP = value
        End Set
    End Property

    Public Property CARDS As System.Collections.Generic.List(Of CARD)
        Get
            Return _CARDS
        End Get
        Set(value As System.Collections.Generic.List(Of CARD))
            _CARDS = value
        End Set
    End Property

    Public Property CRITITEMS As List(Of CRITITEM)
        Get
            Return _CRITITEMS
        End Get
        Set(ByVal value As List(Of CRITITEM))
            _CRITITEMS = value
        End Set
    End Property

    ''' <summary>
    ''' Single records, unlike the list members; each starts Nothing and is replaced whole by
    ''' assignment.
    ''' </summary>
    Public Property DEEDS As DEED
        Get
            Return _DEEDS
        End Get
        Set(value As DEED)
            _DEEDS = value
        End Set
    End Property

    Public Property entTILenders As TILENDER
        Get
            Return _entTILenders
        End Get
        Set(ByVal value As TILENDER)
            _entTILenders = value
        End Set
    End Property

    Public Property entTIOwners As TIOWNER
        Get
            Return _entTIOwners
        End Get
        Set(ByVal value As TIOWNER)
            _entTIOwners = value
        End Set
    End Property
    Public Property entDisclosure As DISCLOSURE
        Get
            Return _entDisclosure
        End Get
        Set(ByVal value As DISCLOSURE)
            _entDisclosure = value
        End Set
    End Property

    Public Property setlChrgs As List(Of SetlChrgs)
        Get
            Return _setlChrgs
        End Get
        Set(ByVal value As List(Of SetlChrgs))
            _setlChrgs = value
        End Set
    End Property

    Public Property entUWCode As CALMENO.DAL.EDMX.Models.UWCodes
        Get
            Return _entUWCode
        End Get
        Set(ByVal value As CALMENO.DAL.EDMX.Models.UWCodes)
            _entUWCode = value
        End Set
    End Property

    Public Property response As CALMENO.COM.Model.PostCloseResponse
        Get
            Return _response
        End Get
        Set(ByVal value As CALMENO.COM.Model.PostCloseResponse)
            _response = value
        End Set
    End Property

    Public Property premCalc As PremCalcRates
        Get
            Return _premCalc
        End Get
        Set(value As PremCalcRates)
            _premCalc = value
        End Set
    End Property

    Public Property premCalcData As CALMENO.DAL.EDMX.Models.PremCalculatorData
        Get
            Return _premCalcData
        End Get
        Set(value As CALMENO.DAL.EDMX.Models.PremCalculatorData)
            _premCalcData = value
        End Set
    End Property

    'Holds All Remittance Calculations
    Public Property remitCalc As RemittanceCalc
        Get
            Return _remitCalc
        End Get
        Set(value As RemittanceCalc)
            _remitCalc = value
        End Set
    End Property

    ''' <summary>
    ''' Holds one CARD, separate from the CARDS list; setting one does not change the other.
    ''' </summary>
    Public Property entCards As CARD
        Get
            Return _entCards
        End Get
        Set(ByVal value As CARD)
            _entCards = value
        End Set
    End Property

    Public Property UWRemittanceRates As UWRemittance
        Get
            Return _UWRemittanceRates
        End Get
        Set(ByVal value As UWRemittance)
            _UWRemittanceRates = value
        End Set
    End Property


    ''' <summary>
    ''' UploadDocumentToCloud reads AreDocsInCloud and ClientId from this directly, so it must be
    ''' assigned before any upload.
    ''' </summary>
    Public Property tblclient As tblClient
        Get
            Return _tblclient
        End Get
        Set(ByVal value As tblClient)
            _tblclient = value
        End Set
    End Property

    Public Property CurrentUser As String
        Get
            Return _CurrentUser
        End Get
        Set(value As String)
            _CurrentUser = value
        End Set
    End Property

    ''' <summary>
    ''' Holds FormWindowState.Normal, the enum's zero value, until it is set.
    ''' </summary>
    Public Property iWindowState As System.Windows.Forms.FormWindowState
        Get
            Return _iWindowState
        End Get
        Set(value As System.Windows.Forms.FormWindowState)
            _iWindowState = value
        End Set
    End Property
End Class
