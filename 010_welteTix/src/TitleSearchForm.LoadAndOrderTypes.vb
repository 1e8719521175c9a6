' Fills the title search form on load and, for each title partner, fetches the list of trading
' partners or order types shown in the order type drop-down. The Load handler sets the header,
' credential controls, need-by date and instructions from the file record and the company
' Options.xml, then calls SetupPartnerScreen last. Each loader POSTs JSON to a path built by
' APIFunctions.MakeRequestPath with a 60-second timeout and deserializes the reply. A loader binds
' the reply to uxOrderTypesDropDown, except the Westcor one, which returns its response instead.
' The Load handler and every loader share ErrorDesc: each first resets it to "**SUCCESS**" and
' sets it to "**Error**" on any failure, so it reflects only the latest call.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports EASendMail
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports Newtonsoft.Json
Imports System.Xml
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

#Region " Controls "

#End Region
#Region " Variables "

#Disable Warning IDE0044 ' Add readonly modifier
#Disable Warning IDE1006 ' Naming Styles

#Enable Warning IDE1006 ' Naming Styles
#Enable Warning IDE0044 ' Add readonly modifier

#End Region
#Region " Form Events "

    ''' <summary>
    ''' Fills the form from the client features, the linked file record and the company options. Any
    ''' exception in these steps is caught at the end, shown in one message box, and leaves
    ''' ErrorDesc as "**Error**" with the form still open.
    ''' </summary>
    Private Sub TitleSearchForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the wait cursor for the whole load, including the early close below, because the
        ' Using block disposes it on every exit path.
        Using New WaitCursor()
            Try

                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = Logo
                ' Args(1) is the file number; it is trimmed here and again when the record and
                ' notes are read.
                Text = "Services Gateway - Title Search (" & Partner & ") - " & Args(1).Trim

                ErrorDesc = "**SUCCESS**"

                ' A Nothing result means the client features could not be loaded, so the form
                ' closes before any other control is filled.
                clientFeatures = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(ClientId, True)
                If clientFeatures Is Nothing Then
                    Me.Close()
                    Exit Sub
                End If


                ' These three partners never show the credentials button. Every other partner
                ' shows it only when a collaborator credential is present.
                If (Partner = "OldRepublicTitleSearch" OrElse Partner = "IndependenceTitleSearch" OrElse Partner = "TitleWrite") Then
                    btnCredentials.Visible = False

                Else
                    btnCredentials.Visible = (CredsCollab IsNot Nothing)
                    ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
                End If


                'Header Labels
                Me.uxUser.Text = Creds.userName
                Me.uxUserLabel.Text = "Closers' Link User:"

                ' The document count is still written to the label even though the label, its
                ' caption and the separator are collapsed.
                Me.uxDocsInCloud.Text = DocsInCloud.ToString
                Me.uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                Me.CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                Me.uxDocsInCloud.Visibility = ElementVisibility.Collapsed

                ' The partner login labels follow the button. The Else branch is only reached when
                ' CredsCollab is not Nothing, which makes the Credential access safe there.
                If btnCredentials.Visible = False Then
                    Me.uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    Me.uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    Me.uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else ' show partner login
                    Me.uxPartnerLogin.Text = CredsCollab.Credential.CollabUserName
                End If

                ' get the list of title partner responses to be used on the grid
                Using client = New TelteNexClient()
                    ' Loads the partner responses for this file into refreshResponses before the
                    ' grid is told to redraw.
                    refreshResponses = client.GetTitlePartnerResponseByCCMasterID(Me.CcMasterId, Me.ClientId)
                    ' Signals DataChanged so the grid rebuilds its rows from the new responses
                    ' instead of keeping the rows it already showed.
                    uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                End Using

                'Closing Date Logic
                Dim CriticalDateDays As Integer = 3
                ' These are the defaults: 3 days before closing, or 5 days from today when there
                ' is no closing date. Options.xml may replace either one.
                Dim TitleSearchUpdateDays As Integer = 5
                Dim node As XmlNode
                Dim variableDocument As New XmlDocument
                ' Builds the options path by uppercasing Args(2), cutting off its last six
                ' characters and appending "\Options.xml". For a 20-character argument, the first
                ' 14 characters are kept.
                variableDocument.Load(Args(2).ToUpper.Substring(0, Args(2).Length - 6) & "\Options.xml")

                node = variableDocument.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If node IsNot Nothing Then
                    ' A "0" or empty value keeps the default. Any other text is converted to
                    ' Integer implicitly, so non-numeric text throws and ends up in the Catch
                    ' below.
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        CriticalDateDays = node.InnerText
                    End If
                End If
                node = Nothing

                ' CriticalDateDaysAfterOrderDate replaces the days-from-today default used when
                ' the file has no closing date.
                node = variableDocument.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If node IsNot Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        TitleSearchUpdateDays = node.InnerText
                    End If
                End If

                'Get CCMaster Info
                Dim masterDal As New CcMasterDAL(Args(2), DbEngine)

                ' The CcMaster record is read by the trimmed file number. If no record is found,
                ' the need-by date falls back to today plus TitleSearchUpdateDays.
                entCcMaster = masterDal.GetRecord(Args(1).Trim)
                If entCcMaster IsNot Nothing Then
                    If entCcMaster.CLOSEDATE.HasValue Then
                        _closingDate = entCcMaster.CLOSEDATE.Value
                    End If
                    ' Chooses the need-by date in order: the stored ORDBACKDAT first, then the
                    ' closing date minus CriticalDateDays, then today plus TitleSearchUpdateDays.
                    If entCcMaster.ORDBACKDAT.HasValue Then
                        uxNeedByDatePicker.Value = entCcMaster.ORDBACKDAT.Value.ToString("MM/dd/yyyy")
                    Else
                        If entCcMaster.CLOSEDATE.HasValue Then
                            ' Worked example: a closing date of the 10th with the default of 3
                            ' days gives a need-by date of the 7th.
                            uxNeedByDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-CriticalDateDays)
                        Else
                            uxNeedByDatePicker.Value = Now.AddDays(TitleSearchUpdateDays)
                        End If

                    End If
                Else
                    uxNeedByDatePicker.Value = Now.AddDays(TitleSearchUpdateDays)
                End If
                ' The date panel is hidden, but the need-by value set above stays in the picker.
                Me.uxDatePanel.Visible = False

                ' Only the first "QAPP" note for the file becomes the instructions text. If there
                ' are no notes, the box keeps its designer text.
                Dim fileNotes As List(Of FILENOTE) = (New FileNotesDAL(Args(2), DbEngine)).GetRecord(Args(1), "QAPP")
                If fileNotes IsNot Nothing AndAlso fileNotes.Count > 0 Then
                    Me.uxInstructionsTextBox.Text = fileNotes(0).TEXT
                End If

                ' Runs only after every header field, date and instruction above has been set. If
                ' any earlier step throws, it is skipped.
                SetupPartnerScreen()

            Catch Exp As Exception
                ' Shows the exception text and marks ErrorDesc as failed; the form is not closed
                ' here.
                MessageBox.Show("Could Not load Title Search" + vbCrLf + Exp.Message)
                ErrorDesc = "**Error**"
            End Try
        End Using
    End Sub

#End Region
#Region " Get Trading Partners"
    ''' <summary>
    ''' Binds the Old Republic trading partners to the drop-down. The partner name appears as
    ''' "Value" and the stored key as "Key".
    ''' </summary>
    Private Sub GetOldRepublicTradingPartners()
        Dim request As WebRequest = Nothing

        ErrorDesc = "**SUCCESS**"
        Try
            ' ClientID and the escaped user name travel in the query string. An empty name is sent
            ' when userName is Nothing.
            Dim requestPath As String = APIFunctions.MakeRequestPath("TitleSearch/OldRepublic/getTradingpartnerList?ClientID=" + CStr(ClientId) + "&telteNexEmailID=" + Uri.EscapeDataString(If(Creds.userName, String.Empty)))
            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            ' The timeout is in milliseconds, so a reply slower than 60 seconds throws and is
            ' caught below.
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' The partner's user and password go in the body, not the URL, which server and proxy logs keep.
            APIFunctions.WriteJsonBody(request, New With {.emailID = If(CredsCollab.Credential.CollabUserName, String.Empty), .password = If(CredsCollab.Credential.CollabPassword, String.Empty)})

            ' MaxJsonLength is raised to Integer.MaxValue so that a long partner list does not
            ' make Deserialize throw.
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            Dim TradingPartners As OldRepublicTradingPartners = New OldRepublicTradingPartners

            ' GetResponse throws on a non-success HTTP status, so only a readable reply reaches
            ' the success check.
            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                Dim responseString As String = reader.ReadToEnd

                TradingPartners = serializer.Deserialize(Of OldRepublicTradingPartners)(responseString)

            End Using
            ' A reply with success False shows the server's ErrorMessage and leaves the drop-down
            ' unchanged.
            If Not TradingPartners.success Then

                ErrorDesc = "**Error**"
                MessageBox.Show("Error loading trading partners" + vbCrLf + TradingPartners.ErrorMessage)

            Else

                'can assume success
                Me.uxOrderTypesDropDown.DisplayMember = "Value"
                Me.uxOrderTypesDropDown.ValueMember = "Key"
                ' DisplayMember and ValueMember are set before the data source so the list binds
                ' with those members from the start.
                Me.uxOrderTypesDropDown.DataSource = TradingPartners.tradingPartners

            End If


        Catch ex As Exception
            ' Network, timeout and JSON errors all land here and are reported the same way as a
            ' failed reply.
            MessageBox.Show("Could Not load trading partners" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try


    End Sub

    ''' <summary>
    ''' Follows the same steps as the Old Republic loader against the Independence endpoint.
    ''' </summary>
    Private Sub GetIndependenceTradingPartners()
        Dim request As WebRequest = Nothing

        ErrorDesc = "**SUCCESS**"
        Try
            Dim requestPath As String = APIFunctions.MakeRequestPath("TitleSearch/independence/getIndependenceTradingpartnerList?ClientID=" + CStr(ClientId) + "&telteNexEmailID=" + Uri.EscapeDataString(If(Creds.userName, String.Empty)))
            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            APIFunctions.WriteJsonBody(request, New With {.emailID = If(CredsCollab.Credential.CollabUserName, String.Empty), .password = If(CredsCollab.Credential.CollabPassword, String.Empty)})

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            ' The Independence reply is read into the same OldRepublicTradingPartners type, so
            ' both endpoints must return that shape.
            Dim TradingPartners As OldRepublicTradingPartners = New OldRepublicTradingPartners

            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                Dim responseString As String = reader.ReadToEnd

                TradingPartners = serializer.Deserialize(Of OldRepublicTradingPartners)(responseString)

            End Using
            If Not TradingPartners.success Then

                ErrorDesc = "**Error**"
                MessageBox.Show("Error loading trading partners" + vbCrLf + TradingPartners.ErrorMessage)

            Else

                'can assume success
                Me.uxOrderTypesDropDown.DisplayMember = "Value"
                Me.uxOrderTypesDropDown.ValueMember = "Key"
                Me.uxOrderTypesDropDown.DataSource = TradingPartners.tradingPartners

            End If


        Catch ex As Exception
            MessageBox.Show("Could Not load Trading partners" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try


    End Sub
    ''' <summary>
    ''' Follows the same steps as the Old Republic loader against the First National endpoint, using
    ''' the same reply type.
    ''' </summary>
    Private Sub GetFirstNationalTradingPartners()
        Dim request As WebRequest = Nothing

        ErrorDesc = "**SUCCESS**"
        Try
            Dim requestPath As String = APIFunctions.MakeRequestPath("TitleSearch/FirstNational/getTradingpartnerList?ClientID=" + CStr(ClientId) + "&telteNexEmailID=" + Uri.EscapeDataString(If(Creds.userName, String.Empty)))
            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            APIFunctions.WriteJsonBody(request, New With {.emailID = If(CredsCollab.Credential.CollabUserName, String.Empty), .password = If(CredsCollab.Credential.CollabPassword, String.Empty)})

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            Dim TradingPartners As OldRepublicTradingPartners = New OldRepublicTradingPartners

            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                Dim responseString As String = reader.ReadToEnd

                TradingPartners = serializer.Deserialize(Of OldRepublicTradingPartners)(responseString)

            End Using
            If Not TradingPartners.success Then

                ErrorDesc = "**Error**"
                MessageBox.Show("Error loading trading partners" + vbCrLf + TradingPartners.ErrorMessage)

            Else

                'can assume success
                Me.uxOrderTypesDropDown.DisplayMember = "Value"
                Me.uxOrderTypesDropDown.ValueMember = "Key"
                Me.uxOrderTypesDropDown.DataSource = TradingPartners.tradingPartners

            End If


        Catch ex As Exception
            MessageBox.Show("Could Not load Trading partners" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try


    End Sub


#End Region

#Region "Get Xchange Order Types"
    ''' <summary>
    ''' Loads the order types for the current partner from the title plant endpoint. No partner
    ''' credentials are sent, only the partner name and user email.
    ''' </summary>
    Private Sub GetXchangeOrderTypes()
        Dim request As WebRequest = Nothing

        ErrorDesc = "**SUCCESS**"
        Try
            Dim requestPath As String = APIFunctions.MakeRequestPath("TitlePlant/TitlePlantOrderType")
            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            ' The body holds only the partner name and the user's email.
            Dim xchangeOrderTypes = New XchangeOrderTypesRequest
            xchangeOrderTypes.partnerName = Me.Partner
            xchangeOrderTypes.emailID = Me.Creds.userName

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            Dim stringRequest As String = serializer.Serialize(xchangeOrderTypes)
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(stringRequest)
            ' ContentLength is the UTF-8 byte count, not the character count: a body with one "é"
            ' is one byte longer than its length in characters. The request stream must match this
            ' value.
            request.ContentLength = byteArray.Length

            ' Write data
            Using writer As Stream = request.GetRequestStream()
                writer.Write(byteArray, 0, byteArray.Length)
            End Using


            'Get the response
            Dim orderTypesResponse = New XchangeOrderTypesResponse

            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                Dim responseString As String = reader.ReadToEnd

                orderTypesResponse = serializer.Deserialize(Of XchangeOrderTypesResponse)(responseString)

            End Using
            ' A reply with success False shows ErrorMessage and leaves the drop-down unchanged.
            If Not orderTypesResponse.success Then

                ErrorDesc = "**Error**"
                MessageBox.Show("Could Not load Order Types" + vbCrLf + orderTypesResponse.ErrorMessage)

            Else

                'can assume success

                Me.uxOrderTypesDropDown.DisplayMember = "Value"
                Me.uxOrderTypesDropDown.ValueMember = "Key"

                Me.uxOrderTypesDropDown.DataSource = orderTypesResponse.orderTypes

            End If

        Catch ex As Exception
            MessageBox.Show("Could Not load Order Types" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try
    End Sub

#End Region

#Region "Get RedVision Order Types"
    ''' <summary>
    ''' Loads the RedVision order types. The request names the client number, file number and user,
    ''' and adds the partner credentials when one is present.
    ''' </summary>
    Private Sub GetRedVisionOrderTypes()
        Dim request As WebRequest = Nothing

        ErrorDesc = "**SUCCESS**"
        Try
            Dim requestPath As String = APIFunctions.MakeRequestPath("User/TitleSearch/RedVision/GetOrderTypes")

            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            ' Args(0) is sent as the client number, and the trimmed Args(1) as the file number.
            Dim requestObj As New TitleSearchOrderTypesRequest() With {
               .ClientNo = Args(0),
               .EmailID = Creds.userName,
               .FileNo = Args(1).Trim
           }

            ' Without a collaborator credential the partner ID and password fields are left unset.
            ' The user's own password is sent either way.
            If CredsCollab IsNot Nothing Then
                requestObj.TitleSearchCredentialsID = CredsCollab.Credential.CollabUserName
                requestObj.TitleSearchCredentialsPWD = CredsCollab.Credential.CollabPassword
            End If

            requestObj.TitleSearchPartner = Me.Partner
            requestObj.Password = Creds.userPassword

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            Dim stringRequest As String = serializer.Serialize(requestObj)
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(stringRequest)
            request.ContentLength = byteArray.Length

            ' Write data
            Using writer As Stream = request.GetRequestStream()
                writer.Write(byteArray, 0, byteArray.Length)
            End Using


            'Get the response
            Dim orderTypesResponse = New RedVisionTitleSearchOrderTypesResponse

            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                Dim responseString As String = reader.ReadToEnd

                orderTypesResponse = serializer.Deserialize(Of RedVisionTitleSearchOrderTypesResponse)(responseString)

            End Using
            ' This partner reports status through its Result enum instead of a success
            ' flag.
            If orderTypesResponse.Result <> Result.Success Then

                ErrorDesc = "**Error**"
                MessageBox.Show("Could Not load Order Types" + vbCrLf + orderTypesResponse.ErrorDescription)

            Else

                'can assume success

                Me.uxOrderTypesDropDown.DisplayMember = "Key"
                ' For this partner the pairs are bound the other way round: "Key" is the text
                ' shown and "Value" is the selected value.
                Me.uxOrderTypesDropDown.ValueMember = "Value"

                Me.uxOrderTypesDropDown.DataSource = orderTypesResponse.OrderTypes

            End If

        Catch ex As Exception
            MessageBox.Show("Could Not load Order Types" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try
    End Sub

#End Region

#Region "Get Entrust Order Types"
    ''' <summary>
    ''' Loads the Entrust Property Research order types, following the same steps as the RedVision
    ''' loader with a different endpoint and reply type.
    ''' </summary>
    Private Sub GetEntrustOrderTypes()
        Dim request As WebRequest = Nothing

        ErrorDesc = "**SUCCESS**"
        Try
            Dim requestPath As String = APIFunctions.MakeRequestPath("User/TitleSearch/EntrustPropertyResearch/GetOrderTypes")

            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim requestObj As New TitleSearchOrderTypesRequest() With {
               .ClientNo = Args(0),
                .EmailID = Creds.userName,
                .FileNo = Args(1).Trim
            }

            ' Only the collaborator user name is added here; no collaborator password is set in
            ' this request.
            If CredsCollab IsNot Nothing Then

                requestObj.TitleSearchCredentialsID = CredsCollab.Credential.CollabUserName

            End If

            requestObj.TitleSearchPartner = Me.Partner

            requestObj.Password = Creds.userPassword
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            Dim stringRequest As String = serializer.Serialize(requestObj)
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(stringRequest)
            request.ContentLength = byteArray.Length

            ' Write data
            Using writer As Stream = request.GetRequestStream()
                writer.Write(byteArray, 0, byteArray.Length)
            End Using


            'Get the response
            Dim orderTypesResponse = New EntrustpropertyResearchTitleSearchOrderTypesResponse

            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                Dim responseString As String = reader.ReadToEnd

                orderTypesResponse = serializer.Deserialize(Of EntrustpropertyResearchTitleSearchOrderTypesResponse)(responseString)

            End Using
            ' Success is read from the Result enum, as for RedVision. On failure ErrorDescription
            ' is shown.
            If orderTypesResponse.Result <> Result.Success Then

                ErrorDesc = "**Error**"
                MessageBox.Show("Could Not load Order Types" + vbCrLf + orderTypesResponse.ErrorDescription)

            Else

                'can assume success

                Me.uxOrderTypesDropDown.DisplayMember = "Key"
                ' As with RedVision, "Key" is displayed and "Value" is the selected value.
                Me.uxOrderTypesDropDown.ValueMember = "Value"

                Me.uxOrderTypesDropDown.DataSource = orderTypesResponse.OrderTypes

            End If

        Catch ex As Exception
            MessageBox.Show("Could Not load Order Types" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try
    End Sub

#End Region
#Region "Get Westcor Order Types"
    ''' <summary>
    ''' Looks up Westcor order types by the file's property zip code and returns the reply instead
    ''' of binding it, so the caller decides what to show. Failures come back as success False with
    ''' a message instead of a message box.
    ''' </summary>
    Private Function GetWestcorOrderTypes() As WestCorResponse
        Dim request As WebRequest = Nothing
        Dim orderTypesResponse As WestCorResponse = New WestCorResponse()

        Dim zipcode As String = String.Empty
        Using client = New welteTix.ccLink.TelteNexClient()
            ' Only the first property's zip is used. With no properties, or a Nothing PROPZIP, an
            ' empty zip is sent. This lookup sits outside the Try, so its errors reach the caller.
            Dim properties = client.GetPropertyListByCCMasterID(Me.ClientId, Me.CcMasterId)?.ToList()

            If properties IsNot Nothing AndAlso properties.Count > 0 Then
                zipcode = If(properties(0).PROPZIP, String.Empty)
            End If
        End Using

        ' Keeps the five-digit zip: "12345-6789" becomes "12345". Shorter values are sent as they
        ' are.
        If zipcode.Length > 5 Then
            zipcode = zipcode.Substring(0, 5)
        End If


        ErrorDesc = "**SUCCESS**"
        Try
            Dim requestPath As String = APIFunctions.MakeRequestPath("TitleSearch/WestCorsearchZip")
            request = WebRequest.Create(requestPath)

            'Build the request
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim WCorsearchZipObj = New WCSearchZip()
            WCorsearchZipObj.ZipCode = zipcode
            WCorsearchZipObj.credentials = New WCCreds()
            ' The credentials object comes from splitting the stored APIKey. The WCCreds created
            ' on the line above is replaced right away.
            WCorsearchZipObj.credentials = HelperFunctions.SplitWestorCredentials(Me.CredsCollab.Credential.APIKey)
            With WCorsearchZipObj
                ' The user name and password are written onto the split credentials after the
                ' split, so they override any user name or password the split set.
                .credentials.UserName = Me.CredsCollab.Credential.CollabUserName
                .credentials.Password = Me.CredsCollab.Credential.CollabPassword
            End With


            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
                }
            Dim stringRequest As String = serializer.Serialize(WCorsearchZipObj)
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(stringRequest)
            request.ContentLength = byteArray.Length

            ' Write data
            Using writer As Stream = request.GetRequestStream()
                writer.Write(byteArray, 0, byteArray.Length)
            End Using

            'Get the response
            Dim responseString As String
            Using reader As New StreamReader(request.GetResponse().GetResponseStream)

                responseString = reader.ReadToEnd

                orderTypesResponse = serializer.Deserialize(Of WestCorResponse)(responseString)

            End Using

        Catch ex As Exception
            ' Marks the prepared response as failed so the caller gets a message to show. A
            ' serialization or network error after deserialization leaves a partly filled reply
            ' with these values laid over it.
            orderTypesResponse.success = False
            orderTypesResponse.ErrorMessage = "Could Not load Order Types" + vbCrLf + ex.Message
            ErrorDesc = "**Error**"

        End Try
        ' Returns either the deserialized reply or the failure built in the Catch. ErrorDesc tells
        ' the caller which one it got.
        Return orderTypesResponse
    End Function

#End Region


End Class
