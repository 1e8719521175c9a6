' Exposes a COM-callable set of entry points, each of which opens a modal dialog against state
' shared through the FileInfo.Instance singleton. Most methods first write the file number and
' client number into that singleton and sometimes load database records into it. They then call
' ShowDialog and copy results from the singleton or from the closed form into a COM model object
' or a simple return value. Start loads tblclient, which SpeedOrder and SpeedTextEmailTemplate
' read, so it must run before them. Most methods catch exceptions, show the message in a box and
' return a default value; GetTemplateText and SpeedOrder do not catch.
Imports System.Runtime.InteropServices
Imports IxmeFen.Sub_Main
Imports CALMENO.DAL.EDMX.Models
Imports System.ComponentModel
Imports CALMENO.COM.Model
Imports CALMENO.DAL.EDMX
Imports welteTix.ccLink
Imports System.Windows.Forms
Imports TILENDER = CALMENO.DAL.EDMX.TILENDER
Imports TIOWNER = CALMENO.DAL.EDMX.TIOWNER

''' <summary>
''' The three GUID constants below give COM clients a fixed class, interface and events identity, so
''' registered callers keep binding to this class only while these values stay unchanged.
''' </summary>
<ComClass(StartProgram.ClassId, StartProgram.InterfaceId, StartProgram.EventsId)>
<ComVisible(True)>
Public Class StartProgram
#Region "COM Class Interface"
    ''' <summary>
    ''' Must stay constant across builds; a new value would make this a different COM class to
    ''' anything already registered against it.
    ''' </summary>
    Public Const ClassId As String = "61b6e13f-8a31-4c73-ae0d-cffb0043c3c1"
    Public Const InterfaceId As String = "db00df1d-a57c-47cc-8bf6-fbed6f008333"
    Public Const EventsId As String = "f4752e94-cedf-4fd7-b77c-cf5bba8f3564"
#End Region

#Region "A COM Interface does not have constructors, so do not declare one."

    Private WithEvents _UpdateThread As New BackgroundWorker
    Private WithEvents _UpdateCritItemThread As New BackgroundWorker
    Private WithEvents _UpdatePolicyNumbers As New BackgroundWorker

    Public Sub Start(ByVal ClientNO As String)

        ' ClientNo is stored before LoadApplication and the client lookup, because
        ' GetClientByClientNo reads the number back from the singleton. If LoadApplication or the
        ' lookup throws, tblclient keeps whatever value it held before and the error only appears
        ' as a message box.
        Try
            '''' INITIALIZE USER INFORMATION IN CLASS
            FileInfo.Instance.ClientNo = ClientNO
            LoadApplication()
            ' The service client is disposed by Using as soon as the single lookup returns.
            Using DataLink As New welteTix.ccLink.TelteNexClient
                FileInfo.Instance.tblclient = DataLink.GetClientByClientNo(FileInfo.Instance.ClientNo)
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Function SpeedText(ClientNo As String, FileNo As String,
                              Parenthwd As IntPtr) As Boolean
        ' Both numbers are written to the singleton before the dialog is built, so the dialog runs
        ' against this file and client rather than the ones a previous call left behind.
        FileInfo.Instance.CurrentFileNo = FileNo
        FileInfo.Instance.ClientNo = ClientNo
        Try
            Using frmSpeedText = New SpeedText()
                frmSpeedText.StartPosition = FormStartPosition.CenterParent
                frmSpeedText.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox("Error : " + ex.Message)
        End Try

        ' True is returned whether or not the dialog raised an error, so the result carries no
        ' success information.
        Return True
    End Function

    Public Function GetTemplateText(TemplateName As String, CloserLinkUserName As String, sfileNo As String,
                             keys() As String, values() As String) As String
        Dim templateBuilder As New SpeedTextTemplate()
        ' Mismatched arrays are rejected before SpeedTextTemplate sees them; for example, 3 keys
        ' with 2 values throws. There is no Catch here, so this exception and any from the
        ' template builder reach the COM caller.
        If keys.Length <> values.Length Then Throw New Exception("Key and Value array are mismatched. ")
        Return templateBuilder.GetTemplateText(TemplateName, CloserLinkUserName, sfileNo, keys, values)

    End Function

    Public Function frmDocumentType(ClientNo As String, FolderSelected As String,
                                    FileSelected As String) As Boolean
        ' Only the client number is set; the current file number is left as an earlier call set
        ' it.
        FileInfo.Instance.ClientNo = ClientNo
        Dim form = New frmDocumentType
        Try
            form.FolderSelected = FolderSelected
            form.FileSelected = FileSelected
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            ' Dispose runs only on the normal path; if ShowDialog throws, the form is not disposed
            ' here.
            form.Dispose()
        Catch ex As Exception
            MsgBox("Error : " + ex.Message)
        End Try

        Return True
    End Function

    Public Sub UpdateTheme()
        ' Exceptions from the themes dialog are caught and discarded with no message, unlike the
        ' other entry points.
        Try
            Using frm = New frmThemes
                frm.ShowDialog()
            End Using

        Catch ex As Exception

        End Try
    End Sub

    Public Function SpeedOrder(ParentWindowHandle As IntPtr) As PropertyAddressResponse

        ' Both lists are replaced with empty ones before the dialog, so the result below reflects
        ' only what is added during this call.
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO)
        FileInfo.Instance.Properties = New List(Of CALMENO.DAL.EDMX.[PROPERTY])

        Dim response As New PropertyAddressResponse
        response.response = New CALMENO.COM.Model.Response
        ' Requires Start to have loaded tblclient and the client's ShowGooglePropAddress flag to
        ' be set. OrElse stops the flag from being read when tblclient is Nothing, and in either
        ' failing case the dialog is not shown and Success is False.
        If FileInfo.Instance.tblclient Is Nothing OrElse Not FileInfo.Instance.tblclient.ShowGooglePropAddress Then
            response.response.Success = False
            Return response
        End If
        Dim form = New SpeedOrder
        form.StartPosition = FormStartPosition.CenterParent
        form.ShowDialog()
        form.Dispose()


        ' Success is set optimistically here and set back to False below when the dialog produced
        ' no property.
        response.response.Success = True
        If FileInfo.Instance.Properties IsNot Nothing AndAlso FileInfo.Instance.Properties.Count > 0 Then
            response.prop = New CALMENO.COM.Model.[Property]()
            ' Only the first property is returned, even if the list holds several.
            Dim prop = FileInfo.Instance.Properties(0)
            response.prop.sPROPSTREET = prop.PROPSTREET
            response.prop.sPROPCITY = prop.PROPCITY
            response.prop.sPROPSTATE = prop.PROPSTATE
            response.prop.sPROPZIP = prop.PROPZIP
            response.prop.sBOOKNO = prop.BOOKNO
            response.prop.sPAGENO = prop.PAGENO
            response.prop.sBLOCKNO = prop.BLOCKNO
            response.prop.sLOTNO = prop.LOTNO
            response.prop.sPARCELID = prop.PARCELID
            response.prop.sPROPCOUNTY = prop.PROPCOUNTY
            response.prop.sUNITNO = prop.UNITNO
            response.prop.mSHORTLEGAL = prop.SHORTLEGAL
            response.prop.sPROPTWNSHP = prop.PROPTWNSHP
            response.prop.sSUBDCONDO = prop.SUBDCONDO
            response.prop.sWEEKNO = prop.WEEKNO
            response.prop.sSECTION = prop.SECTION
            response.prop.sPROPTAXYR = prop.PROPTAXYR
            ' A missing assessment value becomes 0 instead of failing CDbl; a present value
            ' converts directly, so 1250.5 stays 1250.5. The three lines below apply the same
            ' rule.
            response.prop.cASESLAND = If(prop.ASESLAND Is Nothing, 0, CDbl(prop.ASESLAND))
            response.prop.cASESIMPROV = If(prop.ASESIMPROV Is Nothing, 0, CDbl(prop.ASESIMPROV))
            response.prop.cASESOTHER = If(prop.ASESOTHER Is Nothing, 0, CDbl(prop.ASESOTHER))
            response.prop.mASESINFO = prop.ASESINFO
            response.prop.cASESTOTAL = If(prop.ASESTOTAL Is Nothing, 0, CDbl(prop.ASESTOTAL))
            'Bsinfos
            Dim BsInfos = New List(Of CALMENO.COM.Model.BsInfo)()
            ' Every BSINFO entry is copied without filtering on BSTYPE. BSTYPE and BSFLAG travel
            ' with each item, so the caller can tell the entries apart.
            If FileInfo.Instance.BSINFO IsNot Nothing Then
                For Each b In FileInfo.Instance.BSINFO
                    Dim bsItem = New CALMENO.COM.Model.BsInfo()
                    bsItem.sBSFIRST = b.BSFIRST
                    bsItem.sBSLASTNAME = b.BSLASTNAME
                    bsItem.sBSTYPE = b.BSTYPE
                    bsItem.sBSFLAG = b.BSFLAG
                    BsInfos.Add(bsItem)
                Next

            End If
            ' Sellers is assigned only on this branch; when no property came back, the response
            ' carries Success False and no Sellers array.
            response.Sellers = BsInfos.ToArray()
        Else
            response.response.Success = False
        End If
        Return response
    End Function

    ''' <summary>
    ''' Loads the master, lender, owner and property records for the file into the singleton, resets
    ''' the post-close response and then shows the dialog. The clientNO argument is not stored.
    ''' </summary>
    Public Function PostClose(fileNo As String, clientNO As String) As Boolean
        FileInfo.Instance.CurrentFileNo = fileNo
        Try
            ' These blank objects stay in the singleton for any of the loads below that throws. If
            ' a later GetRecord throws, the fields loaded before it hold the new file's data, the
            ' rest hold these blanks, and the dialog is never shown.
            FileInfo.Instance.ccMaster = New CCMasterExt()
            FileInfo.Instance.entTILenders = New TILENDER()
            FileInfo.Instance.entTIOwners = New TIOWNER()


            FileInfo.Instance.ccMaster = New CALMENO.BLL.CCMasterBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
            FileInfo.Instance.entTILenders = New CALMENO.BLL.TILendersBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
            FileInfo.Instance.entTIOwners = New CALMENO.BLL.TIOwnersBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)

            FileInfo.Instance.Properties = New CALMENO.BLL.PropertyBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)

            ' A fresh response object is set before the dialog, so nothing from a previous
            ' post-close call carries over in the shared singleton.
            FileInfo.Instance.response = New PostCloseResponse

            Dim form = New frmPostClose
            form.ShowDialog()
            form.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sets no shared state itself; the dialog sees whatever file and client the singleton
    ''' currently holds.
    ''' </summary>
    Public Function Notes() As Boolean
        Try
            Dim form = New frmNotes
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    Public Function SpeedTextEmailTemplate(templateType As Integer, fileNo As String) As String
        Try
            FileInfo.Instance.CurrentFileNo = fileNo
            Dim frmSpeedTextTemplate = New SpeedTextTemplate()
            ' Reads tblclient, so Start must have run first. If tblclient is Nothing, the
            ' resulting exception is caught, shown, and String.Empty is returned.
            frmSpeedTextTemplate.ClientID = FileInfo.Instance.tblclient.ClientId
            frmSpeedTextTemplate.fileNo = fileNo
            frmSpeedTextTemplate.templateType = templateType
            frmSpeedTextTemplate.StartPosition = FormStartPosition.CenterParent
            frmSpeedTextTemplate.ShowDialog()
            frmSpeedTextTemplate.Dispose()
            Return frmSpeedTextTemplate.SelectedTemplate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reached only after an exception, so an empty string means the template dialog failed.
        Return String.Empty
    End Function

    Public Function InsertVariable(fileno As String) As Boolean
        Try
            FileInfo.Instance.CurrentFileNo = fileno
            ' The master record and the BSINFO list for the file are loaded into the singleton
            ' before the variables dialog opens; a failed load skips the dialog.
            FileInfo.Instance.ccMaster = New CALMENO.BLL.CCMasterBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            FileInfo.Instance.BSINFO = New CALMENO.BLL.BsInfoBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            Dim form = New frmInsertVariables()
            form.bMergeVariables = True
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    Public Function ErnstRates(fileno As String, clientNo As String) As Boolean
        Try
            ' Only the file and client numbers are set; unlike PostClose or InsertVariable, no
            ' records are loaded before this dialog.
            FileInfo.Instance.CurrentFileNo = fileno
            FileInfo.Instance.ClientNo = clientNo
            Dim form = New frmErnstRates
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    Public Function StartProgram(methodToRun As Integer, ByRef args As String()) As String
        ' Returns String.Empty for every input and leaves args unchanged.
        Return String.Empty
    End Function

    Public Function PropertyInfo(fileno As String, clientNo As String, ShowBackAndNextButtons As Boolean, iWindowState As Integer) As PropertyResponse
        Dim response As New PropertyResponse
        Try
            Dim propForm = New frmPropertyInfo()
            FileInfo.Instance.CurrentFileNo = fileno
            FileInfo.Instance.ClientNo = clientNo
            propForm.ShowBackAndNext = ShowBackAndNextButtons
            propForm.StartPosition = FormStartPosition.CenterParent
            ' The requested window state is stored in the singleton before ShowDialog, so it is in
            ' place when the dialog opens.
            FileInfo.Instance.iWindowState = iWindowState
            propForm.ShowDialog()
            ' Navigation direction, property index and final window state are read from the form
            ' before Dispose. After an exception, the response keeps its default field values.
            response.iWhichWay = propForm.iWhichWay
            response.ipropIndex = propForm.propIndex
            response.iwindowState = propForm.WindowState
            propForm.Dispose()
        Catch ex As Exception
            ' The stack trace is appended to this message box only, not to the others in this
            ' class.
            MsgBox(ex.Message + " " + ex.StackTrace)
        End Try
        Return response
    End Function

    Public Function BuyerSeller(fileno As String, clientNo As String) As Integer
        Dim form = New frmBuyersSellers()
        Try
            FileInfo.Instance.CurrentFileNo = fileno
            FileInfo.Instance.ClientNo = clientNo
            ' Loads the master record and BSINFO list for the file before the dialog; the method
            ' returns 0 on every path.
            FileInfo.Instance.ccMaster = New CALMENO.BLL.CCMasterBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            FileInfo.Instance.BSINFO = New CALMENO.BLL.BsInfoBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return 0
    End Function


    Public Function UWLenderAgentCustomer(fileno As String, clientNo As String) As Integer
        Try
            FileInfo.Instance.CurrentFileNo = fileno
            FileInfo.Instance.ClientNo = clientNo
            Dim form As New frmUWLenderAgentCustomer()
            ' The file and client numbers are written a second time after the form is constructed,
            ' immediately before the master record is loaded for CurrentFileNo.
            FileInfo.Instance.CurrentFileNo = fileno
            FileInfo.Instance.ClientNo = clientNo
            FileInfo.Instance.ccMaster = New CALMENO.BLL.CCMasterBLL(
                dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' A new BLL instance is created because none was kept from the load above. The Finally
            ' block calls UnlockWithoutSaving for CurrentFileNo on every exit, including after a
            ' failed load or dialog. An exception from the unlock itself is not caught and reaches
            ' the COM caller.
            Dim masterBll As New CALMENO.BLL.CCMasterBLL(
                dataPath.DatabasesPath, dbEngine)
            masterBll.UnlockWithoutSaving(FileInfo.Instance.CurrentFileNo)
        End Try
        Return 0
    End Function

    Public Function frmPlayersQuickEdit(fileno As String, l_iEditWhat As Integer) As CALMENO.COM.Model.CCMASTER
        Try
            FileInfo.Instance.CurrentFileNo = fileno
            ' The returned object starts empty; only the fields for the selected player type are
            ' filled in below, and every other field keeps its default.
            Dim entCCMaster = New CALMENO.COM.Model.CCMASTER()
            Using frm As New frmPlayersQuickEdit
                With frm
                    ' Loaded before the dialog opens; the fields copied below are read from this
                    ' same singleton object after the dialog closes, so the caller receives any
                    ' changes made to it during the dialog.
                    FileInfo.Instance.ccMaster = New CALMENO.BLL.CCMasterBLL(
                    dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
                    .l_iEditWhat = l_iEditWhat
                    .StartPosition = FormStartPosition.CenterParent
                    .ShowDialog()

                    'Instead of return type as CC.DAL.EDMX.CCMASTER
                    'We will pass only the individual lelementsj tht needs to be passed
                    With entCCMaster
                        ' The integer argument is compared against the PlayerTypes values. A value
                        ' that matches no case returns the empty CCMASTER created above rather
                        ' than Nothing.
                        Select Case l_iEditWhat
                            Case PlayerTypes.Customer
                                .sCUSTNAME = FileInfo.Instance.ccMaster.CUSTNAME
                                .sCUSTSTRET1 = FileInfo.Instance.ccMaster.CUSTSTRET1
                                .sCUSTSTRET2 = FileInfo.Instance.ccMaster.CUSTSTRET2
                                .sCUSTCITY = FileInfo.Instance.ccMaster.CUSTCITY
                                .sCUSTSTATE = FileInfo.Instance.ccMaster.CUSTSTATE
                                .sCUSTZIP = FileInfo.Instance.ccMaster.CUSTZIP
                                .sCUSTCONTCT = FileInfo.Instance.ccMaster.CUSTCONTCT
                                .sCUSTPHONE1 = FileInfo.Instance.ccMaster.CUSTPHONE1
                                .sCUSTPHEXT1 = FileInfo.Instance.ccMaster.CUSTPHEXT1
                                .sCUSTPHONE2 = FileInfo.Instance.ccMaster.CUSTPHONE2
                                .sCUSTPHEXT2 = FileInfo.Instance.ccMaster.CUSTPHEXT2
                                .sCUSTFAX = FileInfo.Instance.ccMaster.CUSTFAX
                                .sCUSTEMAIL = FileInfo.Instance.ccMaster.CUSTEMAIL

                            ' The Lender case also copies the CPL name and address block alongside
                            ' the lender fields.
                            Case PlayerTypes.Lender
                                .sLENDNAME = FileInfo.Instance.ccMaster.LENDNAME
                                .sLENDSTRET1 = FileInfo.Instance.ccMaster.LENDSTRET1
                                .sLENDSTRET2 = FileInfo.Instance.ccMaster.LENDSTRET2
                                .sLENDCITY = FileInfo.Instance.ccMaster.LENDCITY
                                .sLENDSTATE = FileInfo.Instance.ccMaster.LENDSTATE
                                .sLENDZIP = FileInfo.Instance.ccMaster.LENDZIP
                                .sLENDCONTCT = FileInfo.Instance.ccMaster.LENDCONTCT
                                .sLENDPHONE1 = FileInfo.Instance.ccMaster.LENDPHONE1
                                .sLENDPHEXT1 = FileInfo.Instance.ccMaster.LENDPHEXT1
                                .sLENDPHONE2 = FileInfo.Instance.ccMaster.LENDPHONE2
                                .sLENDPHEXT2 = FileInfo.Instance.ccMaster.LENDPHEXT2
                                .sLENDFAX = FileInfo.Instance.ccMaster.LENDFAX
                                .sLENDEMAIL = FileInfo.Instance.ccMaster.LENDEMAIL
                                .sCPLNAME = FileInfo.Instance.ccMaster.CPLNAME
                                .sCPLSTRET1 = FileInfo.Instance.ccMaster.CPLSTRET1
                                .sCPLSTRET2 = FileInfo.Instance.ccMaster.CPLSTRET2
                                .sCPLCITY = FileInfo.Instance.ccMaster.CPLCITY
                                .sCPLSTATE = FileInfo.Instance.ccMaster.CPLSTATE
                                .sCPLZIP = FileInfo.Instance.ccMaster.CPLZIP

                            Case PlayerTypes.Realtor1

                                .sRLT1NAME = FileInfo.Instance.ccMaster.RLT1NAME
                                .sRLT1STRET1 = FileInfo.Instance.ccMaster.RLT1STRET1
                                .sRLT1STRET2 = FileInfo.Instance.ccMaster.RLT1STRET2
                                .sRLT1CITY = FileInfo.Instance.ccMaster.RLT1CITY
                                .sRLT1STATE = FileInfo.Instance.ccMaster.RLT1STATE
                                .sRLT1ZIP = FileInfo.Instance.ccMaster.RLT1ZIP
                                .sRLT1EMAIL = FileInfo.Instance.ccMaster.RLT1EMAIL
                                .sRLT1CONTCT = FileInfo.Instance.ccMaster.RLT1CONTCT
                                .sRLT1PHONE1 = FileInfo.Instance.ccMaster.RLT1PHONE1

                                .sRLT1PHEXT1 = FileInfo.Instance.ccMaster.RLT1PHEXT1
                                .sRLT1PHONE2 = FileInfo.Instance.ccMaster.RLT1PHONE2

                                .sRLT1PHEXT2 = FileInfo.Instance.ccMaster.RLT1PHEXT2
                                .sRLT1FAX = FileInfo.Instance.ccMaster.RLT1FAX
                                .sRLT1AGTEML = FileInfo.Instance.ccMaster.RLT1AGTEML

                            Case PlayerTypes.Realtor2

                                .sRLT2NAME = FileInfo.Instance.ccMaster.RLT2NAME
                                .sRLT2STRET1 = FileInfo.Instance.ccMaster.RLT2STRET1
                                .sRLT2STRET2 = FileInfo.Instance.ccMaster.RLT2STRET2
                                .sRLT2CITY = FileInfo.Instance.ccMaster.RLT2CITY
                                .sRLT2STATE = FileInfo.Instance.ccMaster.RLT2STATE
                                .sRLT2ZIP = FileInfo.Instance.ccMaster.RLT2ZIP
                                .sRLT2EMAIL = FileInfo.Instance.ccMaster.RLT2EMAIL
                                .sRLT2CONTCT = FileInfo.Instance.ccMaster.RLT2CONTCT

                                .sRLT2PHONE1 = FileInfo.Instance.ccMaster.RLT2PHONE1
                                .sRLT2PHEXT1 = FileInfo.Instance.ccMaster.RLT2PHEXT1
                                .sRLT2PHONE2 = FileInfo.Instance.ccMaster.RLT2PHONE2
                                .sRLT2PHEXT2 = FileInfo.Instance.ccMaster.RLT2PHEXT2
                                .sRLT2FAX = FileInfo.Instance.ccMaster.RLT2FAX
                                .sRLT2AGTEML = FileInfo.Instance.ccMaster.RLT2AGTEML
                            Case PlayerTypes.Investor
                                .sINVTNAME = FileInfo.Instance.ccMaster.INVTNAME
                                .sINVTSTRET1 = FileInfo.Instance.ccMaster.INVTSTRET1
                                .sINVTSTRET2 = FileInfo.Instance.ccMaster.INVTSTRET2
                                .sINVTCITY = FileInfo.Instance.ccMaster.INVTCITY
                                .sINVTSTATE = FileInfo.Instance.ccMaster.INVTSTATE
                                .sINVTZIP = FileInfo.Instance.ccMaster.INVTZIP
                                .sINVTCONTCT = FileInfo.Instance.ccMaster.INVTCONTCT
                                .sINVTPHONE1 = FileInfo.Instance.ccMaster.INVTPHONE1
                                .sINVTPHEXT1 = FileInfo.Instance.ccMaster.INVTPHEXT1
                                .sINVTPHONE2 = FileInfo.Instance.ccMaster.INVTPHONE2
                                .sINVTPHEXT2 = FileInfo.Instance.ccMaster.INVTPHEXT2
                                .sINVTFAX = FileInfo.Instance.ccMaster.INVTFAX
                                .sINVTEMAIL = FileInfo.Instance.ccMaster.INVTEMAIL
                            Case PlayerTypes.Searcher
                                .sSRCHNAME = FileInfo.Instance.ccMaster.SRCHNAME
                                .sSRCHSTRET1 = FileInfo.Instance.ccMaster.SRCHSTRET1
                                .sSRCHSTRET2 = FileInfo.Instance.ccMaster.SRCHSTRET2
                                .sSRCHCITY = FileInfo.Instance.ccMaster.SRCHCITY
                                .sSRCHSTATE = FileInfo.Instance.ccMaster.SRCHSTATE
                                .sSRCHZIP = FileInfo.Instance.ccMaster.SRCHZIP
                                .sSRCHCONTCT = FileInfo.Instance.ccMaster.SRCHCONTCT
                                .sSRCHPHONE1 = FileInfo.Instance.ccMaster.SRCHPHONE1
                                .sSRCHPHEXT1 = FileInfo.Instance.ccMaster.SRCHPHEXT1
                                .sSRCHPHONE2 = FileInfo.Instance.ccMaster.SRCHPHONE2
                                .sSRCHPHEXT2 = FileInfo.Instance.ccMaster.SRCHPHEXT2
                                .sSRCHFAX = FileInfo.Instance.ccMaster.SRCHFAX
                                .sSRCHEMAIL = FileInfo.Instance.ccMaster.SRCHEMAIL
                        End Select

                    End With
                    ' Returning inside Using still disposes the form on the way out.
                    Return entCCMaster
                End With
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Nothing is returned only when an exception occurred; a successful call always returns
        ' the object, even if it is empty.
        Return Nothing
    End Function

    Public Function Login() As LoginSecurity
        Dim response = New LoginSecurity()
        ' The default response reports a failed login. That default is returned when the dialog
        ' throws; otherwise it is replaced by the form's security object.
        response.LoginSuccessful = False
        Dim form As New frmSecurityLogin()
        Try

            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
            response = form.security
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return response
    End Function

    ''' <summary>
    ''' Passes the email address to the user settings dialog and returns 0 whether or not the dialog
    ''' succeeds.
    ''' </summary>
    Public Function UserEdit(emailAddress As String) As Integer
        Dim form As New frmSecurityUserSettings()
        Try
            form.emailAddress = emailAddress
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return 0

    End Function

    ''' <summary>
    ''' Shows the security users dialog modally and returns 0 on every path.
    ''' </summary>
    Public Function SecurityUsers() As Integer
        Dim form As New frmSecurityUsers()
        Try
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Callers should check cardCancel before using the result. When the dialog is cancelled, an
    ''' empty CARD is returned with cardCancel True, and only a non-cancelled selection is copied
    ''' field by field into a new COM CARD.
    ''' </summary>
    Public Function AddressBookSelector(textCode As String, igroupSelector As Integer, fileNo As String, ByRef cardCancel As Boolean) As CALMENO.COM.Model.CARD
        Dim form As New frmAddressBookSelector()
        Dim _card As New CALMENO.COM.Model.CARD()
        Try
            form.sTxtCode = textCode
            form.GroupToClick = igroupSelector
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
            ' The ByRef flag is written as soon as the dialog closes, before any fields are
            ' copied.
            cardCancel = form.CardCancel
            If form.CardCancel = False Then
                _card.ACCODE = form.SelectedCard.ACCODE
                _card.AGENTMEMO = form.SelectedCard.AGENTMEMO
                _card.AGNTMISC = form.SelectedCard.AGNTMISC
                _card.AGNTNUMBER = form.SelectedCard.AGNTNUMBER
                _card.AGNTREMIT = form.SelectedCard.AGNTREMIT
                _card.AGNTSEARCH = form.SelectedCard.AGNTSEARCH
                _card.AGNTSIGNER = form.SelectedCard.AGNTSIGNER
                _card.AGNTUWRATE = form.SelectedCard.AGNTUWRATE
                _card.AUTONOTICE = form.SelectedCard.AUTONOTICE
                _card.CARDCITY = form.SelectedCard.CARDCITY
                _card.CARDCONTCT = form.SelectedCard.CARDCONTCT
                _card.CARDCOUNTY = form.SelectedCard.CARDCOUNTY
                _card.CARDCREDIT = form.SelectedCard.CARDCREDIT
                _card.CARDEMAIL = form.SelectedCard.CARDEMAIL
                _card.CARDFAX = form.SelectedCard.CARDFAX
                _card.CARDINACT = form.SelectedCard.CARDINACT
                _card.CARDGROUP = form.SelectedCard.CARDGROUP
                _card.CARDKEYMGR = form.SelectedCard.CARDKEYMGR
                _card.CARDNAME = form.SelectedCard.CARDNAME
                _card.CARDNOTES = form.SelectedCard.CARDNOTES
                _card.CARDPHEXT1 = form.SelectedCard.CARDPHEXT1
                _card.CARDPHEXT2 = form.SelectedCard.CARDPHEXT2
                _card.CARDPHONE1 = form.SelectedCard.CARDPHONE1
                _card.CARDPHONE2 = form.SelectedCard.CARDPHONE2
                _card.CARDRPTPKG = form.SelectedCard.CARDRPTPKG
                _card.CARDSALES = form.SelectedCard.CARDSALES
                _card.CARDSTATE = form.SelectedCard.CARDSTATE
                _card.CARDSTATEM = form.SelectedCard.CARDSTATEM
                _card.CARDSTATRP = form.SelectedCard.CARDSTATRP
                _card.CARDSTRET1 = form.SelectedCard.CARDSTRET1
                _card.CARDSTRET2 = form.SelectedCard.CARDSTRET2
                _card.CARDTAXID = form.SelectedCard.CARDTAXID
                _card.CARDZIP = form.SelectedCard.CARDZIP
                _card.CMP_NMLS_LIC = form.SelectedCard.CMP_NMLS_LIC
                _card.CMP_ST_LIC = form.SelectedCard.CMP_ST_LIC
                _card.CNT_NMLS_LIC = form.SelectedCard.CNT_NMLS_LIC
                _card.CNT_ST_LIC = form.SelectedCard.CNT_ST_LIC
                _card.CPLCITY = form.SelectedCard.CPLCITY
                _card.CPLNAME = form.SelectedCard.CPLNAME
                _card.CPLSTATE = form.SelectedCard.CPLSTATE
                _card.CPLSTRET1 = form.SelectedCard.CPLSTRET1
                _card.CPLSTRET2 = form.SelectedCard.CPLSTRET2
                _card.CPLZIP = form.SelectedCard.CPLZIP
                _card.CRD2CITY = form.SelectedCard.CRD2CITY
                _card.CRD2COUNTY = form.SelectedCard.CRD2COUNTY
                _card.CRD2STATE = form.SelectedCard.CRD2STATE
                _card.CRD2STRET1 = form.SelectedCard.CRD2STRET1
                _card.CRD2STRET2 = form.SelectedCard.CRD2STRET2
                _card.CRD2ZIP = form.SelectedCard.CRD2ZIP

                _card.INFEMAILS = form.SelectedCard.INFEMAILS
                _card.INFGROUPS = form.SelectedCard.INFGROUPS
                _card.INFORMANT = form.SelectedCard.INFORMANT
                _card.LENDATTACH = form.SelectedCard.LENDATTACH
                _card.LENDDAYINS = form.SelectedCard.LENDDAYINS
                _card.LENDLATDAY = form.SelectedCard.LENDLATDAY
                _card.LENDLATPCT = form.SelectedCard.LENDLATPCT
                _card.LENDPAYAT = form.SelectedCard.LENDPAYAT
                _card.LENDSHNAME = form.SelectedCard.LENDSHNAME
                _card.LENDTRUSTE = form.SelectedCard.LENDTRUSTE
                _card.LENDVACLS = form.SelectedCard.LENDVACLS
                _card.MCARDCODE = form.SelectedCard.MCARDCODE
                _card.ORDMAKER = form.SelectedCard.ORDMAKER
                _card.PASSWORD = form.SelectedCard.PASSWORD
                _card.REMINDER = form.SelectedCard.REMINDER
                _card.STATEOFINC = form.SelectedCard.STATEOFINC

            End If
            Return _card
        Catch ex As Exception
            MsgBox(ex.Message)
            ' An error is reported to the caller as a cancel. The returned card may be empty or
            ' partly filled, depending on where the copy stopped.
            cardCancel = True
        End Try
        Return _card
    End Function

    ''' <summary>
    ''' Opens the same selector with a text code and group but returns no selection. True is
    ''' returned on both the normal and the error path.
    ''' </summary>
    Public Function AddressBookSelector(textCode As String, igroupSelector As Integer) As Boolean
        Dim form As New frmAddressBookSelector()
        Dim _card As New CALMENO.COM.Model.CARD()
        Try
            form.sTxtCode = textCode
            form.GroupToClick = igroupSelector
            form.StartPosition = FormStartPosition.CenterParent
            form.ShowDialog()
            form.Dispose()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return True
        End Try

    End Function
#End Region
End Class
